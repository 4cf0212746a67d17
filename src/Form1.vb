' Loads vehicles from Auti.db and partners from Baza.db, both in one folder under the common
' application data path, into TablaAuti and TablaPArtneri after the form is shown. It then filters
' BindAuti to the vehicles whose Partner matches the current partner. Each add, change or delete
' of a TablaAuti row is written to Auti.db by a single SQL command. The table's changes are
' accepted only when exactly one database row was affected, and rejected otherwise. The shared
' m_Popunjavam flag makes the row and partner handlers do nothing while it is set, which covers
' the bulk load and the handler's own follow-up changes.
Imports System.Data.SQLite

Public Class Form1

    ''' <summary>
    ''' Folder holding both database files. It is set only in Povezivanje, so that method must run
    ''' before DodajAuto, UrediAuto or BrisiAuto build their connection strings.
    ''' </summary>
    Private m_PutDoBaze As String
    ''' <summary>
    ''' While True, TablaAuti_RowChanged and BindPartneri_CurrentChanged return without acting.
    ''' </summary>
    Private m_Popunjavam As Boolean

    ''' <summary>
    ''' Setting this to True from outside the form also stops TablaAuti edits from reaching the
    ''' database.
    ''' </summary>
    Property Popunjavam() As Boolean
        Get
            Return m_Popunjavam
        End Get
        Set(ByVal value As Boolean)
            m_Popunjavam = value
        End Set
    End Property

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Runs once, queued from Form1_Shown. Both tables are filled with the flag set, so the
    ''' RowChanged events raised by Rows.Add do not insert the loaded rows back into Auti.db. Each
    ''' table is read in its own Try: a failure in one still lets the other load.
    ''' </summary>
    Sub Povezivanje()

        m_Popunjavam = True

        ' Auti.db and Baza.db are both expected directly inside this folder.
        m_PutDoBaze = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Drabera d.o.o.\DrabeRauriranje"

        Dim redak As DataRow = Nothing

        'PUNJENJE TABLE AUTIMA
        TablaAuti.Rows.Clear()

        Using konekcija As New SQLiteConnection("Data Source=" & m_PutDoBaze & "\Auti.db;Version=3;New=False;Compress=True;")

            Try

                konekcija.Open()

                Dim citatelj As SQLiteDataReader
                Dim naredba = New SQLiteCommand("SELECT ID, Partner, Naziv, Marka, Sasija, Registracija, Godina, Napomena1, Napomena2, DatumReg FROM Auti", konekcija)

                ' CloseConnection ties the connection to the reader, so the reader's Close also
                ' closes the connection; the Using block disposes it in any case.
                citatelj = naredba.ExecuteReader(CommandBehavior.CloseConnection)

                With citatelj

                    While .Read

                        redak = TablaAuti.NewRow

                        For i = 0 To .FieldCount - 1

                            ' Copies by column name, so each column the query returns must exist
                            ' in TablaAuti. An exception here ends this table's load with its
                            ' message and keeps the rows read so far.
                            redak(.GetName(i)) = .Item(i)

                        Next

                        ' This raises RowChanged with Add, which the set flag keeps from calling
                        ' DodajAuto.
                        TablaAuti.Rows.Add(redak)

                    End While

                    .Close()

                End With

            Catch ex As Exception

                MsgBox(ex.Message)

            End Try

        End Using

        'PUNJENJE TABLE PARTNERIMA
        TablaPArtneri.Rows.Clear()

        Using konekcija As New SQLiteConnection("Data Source=" & m_PutDoBaze & "\Baza.db;Version=3;New=False;Compress=True;")

            Try

                konekcija.Open()

                Dim citatelj As SQLiteDataReader
                ' Partners arrive sorted by Naziv, so the first current partner after loading is
                ' the first one by name.
                Dim naredba = New SQLiteCommand("SELECT ID, Naziv FROM Partneri ORDER BY Naziv", konekcija)

                citatelj = naredba.ExecuteReader(CommandBehavior.CloseConnection)

                With citatelj

                    While .Read

                        redak = TablaPArtneri.NewRow

                        For i = 0 To .FieldCount - 1

                            redak(.GetName(i)) = .Item(i)

                        Next

                        TablaPArtneri.Rows.Add(redak)

                    End While

                    .Close()

                End With

            Catch ex As Exception

                MsgBox(ex.Message)

            End Try

        End Using

        gridPartneri.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        gridPartneri.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        gridVozila.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        gridVozila.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        ' Marks the loaded rows Unchanged. Without this they would stay Added, and a later
        ' RejectChanges after a failed write would remove every loaded vehicle instead of just the
        ' failed change.
        TablaAuti.AcceptChanges()

        ' The flag is cleared before the direct call below, otherwise that call would skip the
        ' filter.
        m_Popunjavam = False

        AddHandler Me.BindPartneri.CurrentChanged, AddressOf Me.BindPartneri_CurrentChanged
        ' Called once directly so the vehicle filter matches whichever partner is current after
        ' loading, before the user moves in the list.
        Me.BindPartneri_CurrentChanged(New Object, New EventArgs)

    End Sub

    ''' <summary>
    ''' DoEvents lets the form paint first. BeginInvoke then queues Povezivanje on the UI thread to
    ''' run after this handler returns, so the window appears before the database reads.
    ''' </summary>
    Private Sub Form1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Application.DoEvents()

        BeginInvoke(New MethodInvoker(AddressOf Povezivanje))

    End Sub

    Private Sub BindPartneri_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not m_Popunjavam Then

            Application.DoEvents()

            Try

                ' BindPartneri's current row is the chosen partner, already when this event is
                ' raised. For example, ID 5 gives the filter "Partner = 5".
                BindAuti.Filter = "Partner = " & CType(BindPartneri.Current, DataRowView)("ID").ToString
                ' The grid starts with no row selected: the chosen partner is shown as selected.
                gridPartneri.Rows(BindPartneri.Position).Selected = True

            Catch ex As Exception

                ' With no partner, Current is Nothing and reading it throws. The filter then falls
                ' back to -1, the Partner column's default value.
                BindAuti.Filter = "Partner = -1"

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Inserts all ten columns from the row, ID included, so the ID comes from the row and is not
    ''' generated here. It returns True only when ExecuteNonQuery reports exactly one row. Any other
    ''' count falls past the If to End Function, which returns False, the Boolean default. An
    ''' exception shows its message and returns False.
    ''' </summary>
    Private Function DodajAuto(ByVal redak As DataRow) As Boolean

        Using konekcija As New SQLiteConnection("Data Source=" & m_PutDoBaze & "\Auti.db;Version=3;New=False;Compress=True;")

            Try

                konekcija.Open()
                Dim naredba As New SQLiteCommand("INSERT INTO Auti (ID, Partner, Naziv, Marka, Sasija, Registracija, Godina, Napomena1, Napomena2, DatumReg) VALUES (@ID, @Partner, @Naziv, @Marka, @Sasija, @Registracija, @Godina, @Napomena1, @Napomena2, @DatumReg)", konekcija)

                With naredba.Parameters
                    .AddWithValue("@ID", redak("ID"))
                    .AddWithValue("@Partner", redak("Partner"))
                    .AddWithValue("@Naziv", redak("Naziv"))
                    .AddWithValue("@Marka", redak("Marka"))
                    .AddWithValue("@Sasija", redak("Sasija"))
                    .AddWithValue("@Registracija", redak("Registracija"))
                    .AddWithValue("@Godina", redak("Godina"))
                    .AddWithValue("@Napomena1", redak("Napomena1"))
                    .AddWithValue("@Napomena2", redak("Napomena2"))
                    .AddWithValue("@DatumReg", redak("DatumReg"))
                End With

                Dim rezultat As Integer = naredba.ExecuteNonQuery()

                If rezultat = 1 Then
                    Return True
                End If

            Catch ex As Exception

                MsgBox(ex.Message)
                Return False

            Finally

                konekcija.Close()

            End Try

        End Using

    End Function

    ''' <summary>
    ''' Updates the record whose ID equals the row's current ID. If that ID was edited in the row,
    ''' the new value is searched for. Finding no match gives 0 rows, so the function returns False
    ''' and the caller rejects the change.
    ''' </summary>
    Private Function UrediAuto(ByVal redak As DataRow) As Boolean

        Using konekcija As New SQLiteConnection("Data Source=" & m_PutDoBaze & "\Auti.db;Version=3;New=False;Compress=True;")

            Try
                konekcija.Open()

                Dim naredba As New SQLiteCommand("UPDATE Auti SET Partner =@Partner, Naziv=@Naziv, Marka=@Marka, Sasija=@Sasija, Registracija=@Registracija, Godina=@Godina, Napomena1=@Napomena1, Napomena2=@Napomena2, DatumReg=@DatumReg WHERE ID = @ID", konekcija)

                With naredba.Parameters
                    .AddWithValue("@ID", redak("ID"))
                    .AddWithValue("@Partner", redak("Partner"))
                    .AddWithValue("@Naziv", redak("Naziv"))
                    .AddWithValue("@Marka", redak("Marka"))
                    .AddWithValue("@Sasija", redak("Sasija"))
                    .AddWithValue("@Registracija", redak("Registracija"))
                    .AddWithValue("@Godina", redak("Godina"))
                    .AddWithValue("@Napomena1", redak("Napomena1"))
                    .AddWithValue("@Napomena2", redak("Napomena2"))
                    .AddWithValue("@DatumReg", redak("DatumReg"))
                End With

                Dim rezultat As Integer = naredba.ExecuteNonQuery()

                If rezultat = 1 Then
                    Return True
                End If

            Catch ex As Exception

                MsgBox(ex.Message)
                Return False

            Finally

                konekcija.Close()

            End Try

        End Using

    End Function

    ''' <summary>
    ''' Deletes by ID. It is called from RowDeleting, before the row is marked deleted, so its ID
    ''' can still be read.
    ''' </summary>
    Private Function BrisiAuto(ByVal redak As DataRow) As Boolean

        Using konekcija As New SQLiteConnection("Data Source=" & m_PutDoBaze & "\Auti.db;Version=3;New=False;Compress=True;")

            Try

                konekcija.Open()

                Dim naredba As New SQLiteCommand("DELETE FROM Auti WHERE ID = @ID", konekcija)

                With naredba.Parameters
                    .AddWithValue("@ID", redak("ID"))
                End With

                Dim rezultat As Integer = naredba.ExecuteNonQuery()

                If rezultat = 1 Then
                    Return True
                End If

            Catch ex As Exception

                MsgBox(ex.Message)
                Return False

            Finally

                konekcija.Close()

            End Try

        End Using

    End Function

    ''' <summary>
    ''' Handles RowDeleting rather than RowDeleted, because a deleted row's current values can no
    ''' longer be read. The flag is set for the duration of the handler. This blocks re-entry from
    ''' the Partner assignment below and from AcceptChanges/RejectChanges, which raise row events of
    ''' their own.
    ''' </summary>
    Private Sub TablaAuti_RowChanged(ByVal sender As System.Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles TablaAuti.RowDeleting, TablaAuti.RowChanged

        If Not m_Popunjavam Then

            m_Popunjavam = True

            ' Select Case True runs only the first case whose condition holds. Any other action
            ' passes through without a database write.
            Select Case True

                Case e.Action = DataRowAction.Add

                    ' A null Partner is inserted unchanged.
                    If Not e.Row("Partner").Equals(DBNull.Value) Then
                        ' -1 is the column default, meaning no partner has been chosen. The
                        ' chosen partner, BindPartneri's current row, is taken instead. With no
                        ' partner at all the vehicle keeps -1, the value that the filter then shows.
                        If CInt(e.Row("Partner")) = -1 AndAlso BindPartneri.Current IsNot Nothing Then
                            e.Row("Partner") = CType(BindPartneri.Current, DataRowView)("ID")
                        End If
                    End If

                    ' AcceptChanges and RejectChanges act on the whole table, not only e.Row. On a
                    ' failed insert, RejectChanges drops the just-added row because it is still in
                    ' the Added state.
                    If DodajAuto(e.Row) Then
                        TablaAuti.AcceptChanges()
                    Else
                        TablaAuti.RejectChanges()
                    End If

                Case e.Action = DataRowAction.Change

                    If UrediAuto(e.Row) Then
                        TablaAuti.AcceptChanges()
                    Else
                        TablaAuti.RejectChanges()
                    End If

                Case e.Action = DataRowAction.Delete

                    If BrisiAuto(e.Row) Then
                        TablaAuti.AcceptChanges()
                    Else
                        TablaAuti.RejectChanges()
                    End If

            End Select

            m_Popunjavam = False

        End If

    End Sub

    ''' <summary>
    ''' Only an empty Naziv cell is handled. It gets an error text, and Cancel keeps the edit in the
    ''' cell until a value is entered or ESC is pressed. Other data errors keep the event's default
    ''' handling.
    ''' </summary>
    Private Sub gridVozila_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles gridVozila.DataError

        ' TablaAuti does not allow Naziv to be null.
        If gridVozila.Rows(e.RowIndex).Cells(NazivDataGridViewTextBoxColumn.Index).Value.Equals(DBNull.Value) Then
            gridVozila.Rows(e.RowIndex).Cells(NazivDataGridViewTextBoxColumn.Index).ErrorText = "Unesite podatak ili pritisnite tipku ""ESC"" !!!"
            e.Cancel = True
        End If

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

        ' NewRow gives a detached row with TablaAuti's columns. Nothing is written at this point.
        ' A database insert happens only once the row is added to TablaAuti, through
        ' TablaAuti_RowChanged.
        Dim frm As frmDodaj = New frmDodaj
        frm.Uredi = False
        frm.Redak = TablaAuti.NewRow
        frm.ShowDialog()

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        If gridVozila.RowCount > 0 Then

            ' Editing needs exactly one selected vehicle. The underlying DataRow itself is passed
            ' on, so edits to it raise RowChanged and go through UrediAuto.
            If gridVozila.SelectedRows.Count = 1 Then

                Dim frm As frmDodaj = New frmDodaj
                frm.Uredi = True
                frm.Redak = CType(gridVozila.SelectedRows(0).DataBoundItem, DataRowView).Row
                frm.ShowDialog()

            End If

        End If
    End Sub

    Private Sub gridVozila_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridVozila.KeyDown
        If e.KeyData = Keys.Delete Then
            ' The Delete key uses the same confirm-and-delete path as LinkLabel1; that handler
            ' reads neither of the placeholder arguments passed here.
            LinkLabel1_LinkClicked(New Object, New LinkLabelLinkClickedEventArgs(Nothing))
        End If
    End Sub



    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' Button2 makes No the default, so pressing Enter does not delete.
        Dim rezultat As DialogResult = MessageBox.Show("Obrisati vozila označena na popisu ???", "Potvrda brisanja", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If rezultat = DialogResult.Yes Then

            ' The selected rows are taken first, because each removal moves the grid's selection
            ' to another row.
            Dim oznaceni = (From red As DataGridViewRow In gridVozila.SelectedRows Select CType(red.DataBoundItem, DataRowView).Row).ToList
            For Each redak In oznaceni
                ' Each removal raises RowDeleting, so BrisiAuto runs once per selected vehicle. A
                ' failure only rejects table changes and shows the message; the loop then
                ' continues with the next row.
                Me.TablaAuti.Rows.Remove(redak)
            Next

        End If

    End Sub

End Class
