<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDodaj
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDodaj))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txNaziv = New System.Windows.Forms.TextBox()
        Me.txMarka = New System.Windows.Forms.TextBox()
        Me.txBrojSasije = New System.Windows.Forms.TextBox()
        Me.txRegistracija = New System.Windows.Forms.TextBox()
        Me.dtpDatumReg = New System.Windows.Forms.DateTimePicker()
        Me.txNapomena = New System.Windows.Forms.TextBox()
        Me.txNapomena1 = New System.Windows.Forms.TextBox()
        Me.btnDodaj = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.nmrGodina = New System.Windows.Forms.NumericUpDown()
        Me.greskica = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.nmrGodina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.greskica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Naziv"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(282, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Marka"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Broj šasije"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Registracija"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(282, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Godina proizvodnje"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(282, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Datum registracije"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(27, 135)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Napomena"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 305)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Napomena"
        '
        'txNaziv
        '
        Me.txNaziv.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txNaziv.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txNaziv.Location = New System.Drawing.Point(27, 26)
        Me.txNaziv.Name = "txNaziv"
        Me.txNaziv.Size = New System.Drawing.Size(236, 22)
        Me.txNaziv.TabIndex = 8
        '
        'txMarka
        '
        Me.txMarka.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txMarka.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txMarka.Location = New System.Drawing.Point(282, 26)
        Me.txMarka.Name = "txMarka"
        Me.txMarka.Size = New System.Drawing.Size(242, 22)
        Me.txMarka.TabIndex = 9
        '
        'txBrojSasije
        '
        Me.txBrojSasije.Location = New System.Drawing.Point(27, 68)
        Me.txBrojSasije.Name = "txBrojSasije"
        Me.txBrojSasije.Size = New System.Drawing.Size(236, 22)
        Me.txBrojSasije.TabIndex = 10
        '
        'txRegistracija
        '
        Me.txRegistracija.Location = New System.Drawing.Point(27, 110)
        Me.txRegistracija.Name = "txRegistracija"
        Me.txRegistracija.Size = New System.Drawing.Size(236, 22)
        Me.txRegistracija.TabIndex = 12
        '
        'dtpDatumReg
        '
        Me.dtpDatumReg.CustomFormat = "dd.MM.yyyy"
        Me.dtpDatumReg.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDatumReg.Location = New System.Drawing.Point(282, 110)
        Me.dtpDatumReg.Name = "dtpDatumReg"
        Me.dtpDatumReg.Size = New System.Drawing.Size(242, 22)
        Me.dtpDatumReg.TabIndex = 13
        '
        'txNapomena
        '
        Me.txNapomena.AcceptsTab = True
        Me.txNapomena.Location = New System.Drawing.Point(27, 152)
        Me.txNapomena.Multiline = True
        Me.txNapomena.Name = "txNapomena"
        Me.txNapomena.Size = New System.Drawing.Size(497, 150)
        Me.txNapomena.TabIndex = 14
        '
        'txNapomena1
        '
        Me.txNapomena1.AcceptsTab = True
        Me.txNapomena1.Location = New System.Drawing.Point(27, 322)
        Me.txNapomena1.Multiline = True
        Me.txNapomena1.Name = "txNapomena1"
        Me.txNapomena1.Size = New System.Drawing.Size(497, 150)
        Me.txNapomena1.TabIndex = 15
        '
        'btnDodaj
        '
        Me.btnDodaj.Location = New System.Drawing.Point(288, 478)
        Me.btnDodaj.Name = "btnDodaj"
        Me.btnDodaj.Size = New System.Drawing.Size(236, 29)
        Me.btnDodaj.TabIndex = 16
        Me.btnDodaj.Text = "Dodaj"
        Me.btnDodaj.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(27, 478)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(236, 29)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "Odustani"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'nmrGodina
        '
        Me.nmrGodina.Location = New System.Drawing.Point(282, 69)
        Me.nmrGodina.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nmrGodina.Minimum = New Decimal(New Integer() {1950, 0, 0, 0})
        Me.nmrGodina.Name = "nmrGodina"
        Me.nmrGodina.Size = New System.Drawing.Size(120, 22)
        Me.nmrGodina.TabIndex = 18
        Me.nmrGodina.Value = New Decimal(New Integer() {1950, 0, 0, 0})
        '
        'greskica
        '
        Me.greskica.ContainerControl = Me
        '
        'frmDodaj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(551, 515)
        Me.Controls.Add(Me.nmrGodina)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnDodaj)
        Me.Controls.Add(Me.txNapomena1)
        Me.Controls.Add(Me.txNapomena)
        Me.Controls.Add(Me.dtpDatumReg)
        Me.Controls.Add(Me.txRegistracija)
        Me.Controls.Add(Me.txBrojSasije)
        Me.Controls.Add(Me.txMarka)
        Me.Controls.Add(Me.txNaziv)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDodaj"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unos vozila"
        CType(Me.nmrGodina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.greskica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txNaziv As System.Windows.Forms.TextBox
    Friend WithEvents txMarka As System.Windows.Forms.TextBox
    Friend WithEvents txBrojSasije As System.Windows.Forms.TextBox
    Friend WithEvents txRegistracija As System.Windows.Forms.TextBox
    Friend WithEvents dtpDatumReg As System.Windows.Forms.DateTimePicker
    Friend WithEvents txNapomena As System.Windows.Forms.TextBox
    Friend WithEvents txNapomena1 As System.Windows.Forms.TextBox
    Friend WithEvents btnDodaj As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents nmrGodina As System.Windows.Forms.NumericUpDown
    Friend WithEvents greskica As System.Windows.Forms.ErrorProvider
End Class
