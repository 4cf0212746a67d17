<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.gridPartneri = New System.Windows.Forms.DataGridView()
        Me.IDDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NazivDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindPartneri = New System.Windows.Forms.BindingSource(Me.components)
        Me.TablaPArtneri = New System.Data.DataTable()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.gridVozila = New System.Windows.Forms.DataGridView()
        Me.BindAuti = New System.Windows.Forms.BindingSource(Me.components)
        Me.TablaAuti = New System.Data.DataTable()
        Me.ID = New System.Data.DataColumn()
        Me.Naziv = New System.Data.DataColumn()
        Me.Marka = New System.Data.DataColumn()
        Me.Sasija = New System.Data.DataColumn()
        Me.Registracija = New System.Data.DataColumn()
        Me.Godina = New System.Data.DataColumn()
        Me.Napomena1 = New System.Data.DataColumn()
        Me.Napomena2 = New System.Data.DataColumn()
        Me.DatumReg = New System.Data.DataColumn()
        Me.Partner = New System.Data.DataColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NazivDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MarkaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SasijaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GodinaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegistracijaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatumRegDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Napomena1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Napomena2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gridPartneri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindPartneri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablaPArtneri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridVozila, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindAuti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablaAuti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridPartneri
        '
        Me.gridPartneri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridPartneri.AutoGenerateColumns = False
        Me.gridPartneri.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPartneri.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn1, Me.NazivDataGridViewTextBoxColumn1})
        Me.gridPartneri.DataSource = Me.BindPartneri
        Me.gridPartneri.Location = New System.Drawing.Point(3, 27)
        Me.gridPartneri.MultiSelect = False
        Me.gridPartneri.Name = "gridPartneri"
        Me.gridPartneri.ReadOnly = True
        Me.gridPartneri.RowHeadersVisible = False
        Me.gridPartneri.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPartneri.Size = New System.Drawing.Size(280, 481)
        Me.gridPartneri.TabIndex = 0
        '
        'IDDataGridViewTextBoxColumn1
        '
        Me.IDDataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn1.Name = "IDDataGridViewTextBoxColumn1"
        Me.IDDataGridViewTextBoxColumn1.ReadOnly = True
        Me.IDDataGridViewTextBoxColumn1.Visible = False
        '
        'NazivDataGridViewTextBoxColumn1
        '
        Me.NazivDataGridViewTextBoxColumn1.DataPropertyName = "Naziv"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NazivDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.NazivDataGridViewTextBoxColumn1.HeaderText = "Naziv"
        Me.NazivDataGridViewTextBoxColumn1.Name = "NazivDataGridViewTextBoxColumn1"
        Me.NazivDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'BindPartneri
        '
        Me.BindPartneri.AllowNew = False
        Me.BindPartneri.DataSource = Me.TablaPArtneri
        '
        'TablaPArtneri
        '
        Me.TablaPArtneri.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn10, Me.DataColumn11})
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "ID"
        Me.DataColumn10.DataType = GetType(Integer)
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "Naziv"
        '
        'gridVozila
        '
        Me.gridVozila.AllowUserToAddRows = False
        Me.gridVozila.AllowUserToDeleteRows = False
        Me.gridVozila.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridVozila.AutoGenerateColumns = False
        Me.gridVozila.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridVozila.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.NazivDataGridViewTextBoxColumn, Me.MarkaDataGridViewTextBoxColumn, Me.SasijaDataGridViewTextBoxColumn, Me.GodinaDataGridViewTextBoxColumn, Me.RegistracijaDataGridViewTextBoxColumn, Me.DatumRegDataGridViewTextBoxColumn, Me.Napomena1DataGridViewTextBoxColumn, Me.Napomena2DataGridViewTextBoxColumn})
        Me.gridVozila.DataSource = Me.BindAuti
        Me.gridVozila.Location = New System.Drawing.Point(290, 27)
        Me.gridVozila.Name = "gridVozila"
        Me.gridVozila.ReadOnly = True
        Me.gridVozila.RowHeadersVisible = False
        Me.gridVozila.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridVozila.Size = New System.Drawing.Size(541, 481)
        Me.gridVozila.TabIndex = 1
        '
        'BindAuti
        '
        Me.BindAuti.DataSource = Me.TablaAuti
        '
        'TablaAuti
        '
        Me.TablaAuti.Columns.AddRange(New System.Data.DataColumn() {Me.ID, Me.Naziv, Me.Marka, Me.Sasija, Me.Registracija, Me.Godina, Me.Napomena1, Me.Napomena2, Me.DatumReg, Me.Partner})
        Me.TablaAuti.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"ID"}, False)})
        '
        'ID
        '
        Me.ID.AllowDBNull = False
        Me.ID.AutoIncrement = True
        Me.ID.ColumnName = "ID"
        Me.ID.DataType = GetType(Integer)
        '
        'Naziv
        '
        Me.Naziv.AllowDBNull = False
        Me.Naziv.ColumnName = "Naziv"
        '
        'Marka
        '
        Me.Marka.AllowDBNull = False
        Me.Marka.ColumnName = "Marka"
        '
        'Sasija
        '
        Me.Sasija.Caption = "Broj šasije"
        Me.Sasija.ColumnName = "Sasija"
        '
        'Registracija
        '
        Me.Registracija.Caption = "Registracija vozila"
        Me.Registracija.ColumnName = "Registracija"
        '
        'Godina
        '
        Me.Godina.Caption = "Godina proizvodnje"
        Me.Godina.ColumnName = "Godina"
        '
        'Napomena1
        '
        Me.Napomena1.Caption = "Napomena"
        Me.Napomena1.ColumnName = "Napomena1"
        '
        'Napomena2
        '
        Me.Napomena2.Caption = "Napomena1"
        Me.Napomena2.ColumnName = "Napomena2"
        '
        'DatumReg
        '
        Me.DatumReg.Caption = "Datum registracije"
        Me.DatumReg.ColumnName = "DatumReg"
        Me.DatumReg.DataType = GetType(Date)
        '
        'Partner
        '
        Me.Partner.ColumnName = "Partner"
        Me.Partner.DataType = GetType(Integer)
        Me.Partner.DefaultValue = -1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(290, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Vozila"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Partneri"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(730, 10)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(101, 14)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "BRIŠI OZNAČENE"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(609, 10)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(108, 14)
        Me.LinkLabel2.TabIndex = 5
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "UREDI OZNAČENO"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(502, 10)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(88, 14)
        Me.LinkLabel3.TabIndex = 6
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "NOVO VOZILO"
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.ReadOnly = True
        Me.IDDataGridViewTextBoxColumn.Visible = False
        '
        'NazivDataGridViewTextBoxColumn
        '
        Me.NazivDataGridViewTextBoxColumn.DataPropertyName = "Naziv"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NazivDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.NazivDataGridViewTextBoxColumn.HeaderText = "Naziv"
        Me.NazivDataGridViewTextBoxColumn.Name = "NazivDataGridViewTextBoxColumn"
        Me.NazivDataGridViewTextBoxColumn.ReadOnly = True
        '
        'MarkaDataGridViewTextBoxColumn
        '
        Me.MarkaDataGridViewTextBoxColumn.DataPropertyName = "Marka"
        Me.MarkaDataGridViewTextBoxColumn.HeaderText = "Marka"
        Me.MarkaDataGridViewTextBoxColumn.Name = "MarkaDataGridViewTextBoxColumn"
        Me.MarkaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'SasijaDataGridViewTextBoxColumn
        '
        Me.SasijaDataGridViewTextBoxColumn.DataPropertyName = "Sasija"
        Me.SasijaDataGridViewTextBoxColumn.HeaderText = "Broj šasije"
        Me.SasijaDataGridViewTextBoxColumn.Name = "SasijaDataGridViewTextBoxColumn"
        Me.SasijaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'GodinaDataGridViewTextBoxColumn
        '
        Me.GodinaDataGridViewTextBoxColumn.DataPropertyName = "Godina"
        Me.GodinaDataGridViewTextBoxColumn.HeaderText = "Godina"
        Me.GodinaDataGridViewTextBoxColumn.Name = "GodinaDataGridViewTextBoxColumn"
        Me.GodinaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'RegistracijaDataGridViewTextBoxColumn
        '
        Me.RegistracijaDataGridViewTextBoxColumn.DataPropertyName = "Registracija"
        Me.RegistracijaDataGridViewTextBoxColumn.HeaderText = "Registracija"
        Me.RegistracijaDataGridViewTextBoxColumn.Name = "RegistracijaDataGridViewTextBoxColumn"
        Me.RegistracijaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DatumRegDataGridViewTextBoxColumn
        '
        Me.DatumRegDataGridViewTextBoxColumn.DataPropertyName = "DatumReg"
        DataGridViewCellStyle3.Format = "dd.MM.yyyy"
        Me.DatumRegDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.DatumRegDataGridViewTextBoxColumn.HeaderText = "Datum registracije"
        Me.DatumRegDataGridViewTextBoxColumn.Name = "DatumRegDataGridViewTextBoxColumn"
        Me.DatumRegDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Napomena1DataGridViewTextBoxColumn
        '
        Me.Napomena1DataGridViewTextBoxColumn.DataPropertyName = "Napomena1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Napomena1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.Napomena1DataGridViewTextBoxColumn.HeaderText = "Napomena1"
        Me.Napomena1DataGridViewTextBoxColumn.Name = "Napomena1DataGridViewTextBoxColumn"
        Me.Napomena1DataGridViewTextBoxColumn.ReadOnly = True
        Me.Napomena1DataGridViewTextBoxColumn.Width = 97
        '
        'Napomena2DataGridViewTextBoxColumn
        '
        Me.Napomena2DataGridViewTextBoxColumn.DataPropertyName = "Napomena2"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Napomena2DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.Napomena2DataGridViewTextBoxColumn.HeaderText = "Napomena2"
        Me.Napomena2DataGridViewTextBoxColumn.Name = "Napomena2DataGridViewTextBoxColumn"
        Me.Napomena2DataGridViewTextBoxColumn.ReadOnly = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 512)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gridVozila)
        Me.Controls.Add(Me.gridPartneri)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Vozila"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.gridPartneri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindPartneri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablaPArtneri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridVozila, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindAuti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablaAuti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TablaPArtneri As System.Data.DataTable
    Friend WithEvents TablaAuti As System.Data.DataTable
    Friend WithEvents gridPartneri As System.Windows.Forms.DataGridView
    Friend WithEvents gridVozila As System.Windows.Forms.DataGridView
    Friend WithEvents ID As System.Data.DataColumn
    Friend WithEvents Naziv As System.Data.DataColumn
    Friend WithEvents Marka As System.Data.DataColumn
    Friend WithEvents Sasija As System.Data.DataColumn
    Friend WithEvents Registracija As System.Data.DataColumn
    Friend WithEvents Godina As System.Data.DataColumn
    Friend WithEvents Napomena1 As System.Data.DataColumn
    Friend WithEvents Napomena2 As System.Data.DataColumn
    Friend WithEvents DatumReg As System.Data.DataColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents Partner As System.Data.DataColumn
    Friend WithEvents BindAuti As System.Windows.Forms.BindingSource
    Friend WithEvents IDDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NazivDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindPartneri As System.Windows.Forms.BindingSource
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NazivDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MarkaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SasijaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodinaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegistracijaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatumRegDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Napomena1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Napomena2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
