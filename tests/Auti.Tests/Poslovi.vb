Imports System.Data.SQLite
Imports System.IO
Imports System.Reflection

' Each test starts the program's main form on databases of its own, written where Form1 reads
' them, and puts back whatever databases were there before.
Public Class Poslovi
    Implements IDisposable

    ''' <summary>
    ''' Folder that Form1 reads its two database files from; every SQL call in these tests opens
    ''' files here.
    ''' </summary>
    Private ReadOnly m_PutDoBaze As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Drabera d.o.o.\DrabeRauriranje"
    ''' <summary>
    ''' A fresh, randomly named temporary folder that holds the databases found in that folder until
    ''' Dispose moves them back.
    ''' </summary>
    Private ReadOnly m_Spremiste As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Set only by Pokreni, so Dispose resets the form's default instance only in tests that
    ''' created it.
    ''' </summary>
    Private m_Forma As Auti.Form1

    Public Sub New()
        Directory.CreateDirectory(m_Spremiste)
        ' Moving existing files aside makes the first connection in Napuni create new, empty
        ' database files in their place.
        For Each baza In {"Auti.db", "Baza.db"}
            If File.Exists(m_PutDoBaze & "\" & baza) Then File.Move(m_PutDoBaze & "\" & baza, Path.Combine(m_Spremiste, baza))
        Next
        ' A constructor that throws leaves no object to dispose, so the moved databases are
        ' restored here before the error is passed on.
        Try
            Napuni()
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    Private Sub Napuni()
        ' The schema scripts are read from the working directory; the two DELETEs after them leave
        ' only the rows inserted below, whatever the scripts add.
        Izvrsi("Auti.db", File.ReadAllText("Auti.sql"))
        Izvrsi("Baza.db", File.ReadAllText("Baza.sql"))
        Izvrsi("Auti.db", "DELETE FROM Auti")
        Izvrsi("Baza.db", "DELETE FROM Partneri")
        ' The tests rely on this order as grid rows 0, 1 and 2: partner 5 owns three vehicles,
        ' partner 9 owns none and partner 3 owns one.
        For Each partner In {New Object() {5, "Auto Kovač"}, New Object() {9, "Bračni par Horvat"}, New Object() {3, "Zagrebački transport d.o.o."}}
            Izvrsi("Baza.db", "INSERT INTO Partneri (ID, Naziv) VALUES (@p0, @p1)", partner)
        Next
        ' Each array fills @p0 to @p7 in column order; vehicle 2 is the only one with a chassis,
        ' registration and date, which the edit test checks.
        For Each vozilo In {New Object() {1, 5, "Golf", "VW", DBNull.Value, DBNull.Value, 2015, DBNull.Value}, New Object() {2, 5, "Octavia", "Škoda", "TMB123", "ZG-100-AA", 2018, #5/6/2023#}, New Object() {3, 3, "Actros", "Mercedes", DBNull.Value, DBNull.Value, 2012, DBNull.Value}, New Object() {4, 5, "Passat", "VW", DBNull.Value, DBNull.Value, 2020, DBNull.Value}}
            Izvrsi("Auti.db", "INSERT INTO Auti (ID, Partner, Naziv, Marka, Sasija, Registracija, Godina, DatumReg) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", vozilo)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Assigning Nothing to a My.Forms default instance disposes it, so the next test's Pokreni
        ' gets a new Form1 instead of this one.
        If m_Forma IsNot Nothing Then Auti.My.MyProject.Forms.Form1 = Nothing
        For Each baza In {"Auti.db", "Baza.db"}
            File.Delete(m_PutDoBaze & "\" & baza)
            ' File.Delete does not fail on a missing file, so a database absent before the test is
            ' simply removed, and an earlier one is moved back.
            If File.Exists(Path.Combine(m_Spremiste, baza)) Then File.Move(Path.Combine(m_Spremiste, baza), m_PutDoBaze & "\" & baza)
        Next
        Directory.Delete(m_Spremiste)
    End Sub

    Private Function Izvrsi(baza As String, sql As String, ParamArray vrijednosti() As Object) As DataTable
        Using konekcija As New SQLiteConnection("Data Source=" & m_PutDoBaze & "\" & baza)
            konekcija.Open()
            Dim naredba As New SQLiteCommand(sql, konekcija)
            For i = 0 To vrijednosti.Length - 1
                naredba.Parameters.AddWithValue("@p" & i, vrijednosti(i))
            Next
            Dim tabla As New DataTable
            ' For INSERT or DELETE the reader returns no rows, so the table comes back empty; for
            ' SELECT it holds the results.
            tabla.Load(naredba.ExecuteReader())
            Return tabla
        End Using
    End Function

    ' Shows the default instance Form1 as the start does and waits until its Shown handler has
    ' loaded both databases.
    Private Function Pokreni() As Auti.Form1
        m_Forma = Auti.My.MyProject.Forms.Form1
        m_Forma.Show()
        Dim rok = Now.AddSeconds(10)
        ' AndAlso binds tighter than OrElse: loop until partners are loaded and filling has
        ' finished, or until ten seconds pass. A timeout does not fail here; the test's own
        ' assertions catch it.
        Do Until m_Forma.TablaPArtneri.Rows.Count > 0 AndAlso Not m_Forma.Popunjavam OrElse Now > rok
            Application.DoEvents()
        Loop
        ' One more pass processes messages still queued after the last fill, such as the grid
        ' selection.
        Application.DoEvents()
        Return m_Forma
    End Function

    Private Function Popis(grid As DataGridView, stupac As String) As String()
        Return (From red As DataGridViewRow In grid.Rows Select CStr(red.Cells(stupac).Value)).ToArray
    End Function

    ' Clicks a link of the form as a user does: its LinkClicked handlers run.
    Private Sub Klikni(veza As LinkLabel)
        ' OnLinkClicked is protected, so it is called by reflection with the first link. Handlers
        ' run synchronously, so a modal dialog they open blocks this call until it closes; this is
        ' why Odgovori is always set up before Klikni.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(veza, {New LinkLabelLinkClickedEventArgs(veza.Links(0))})
    End Sub

    ' Answers the next modal dialog once it is shown and has loaded, as a user would.
    Private Sub Odgovori(radnja As Action(Of Form))
        ' The timer's ticks are handled by the modal dialog's own message loop, which is the only
        ' code running while Klikni waits.
        Dim tajmer As New Timer With {.Interval = 100}
        AddHandler tajmer.Tick, Sub()
                                    ' The most recently opened visible modal form is taken as the
                                    ' dialog to answer.
                                    Dim dijalog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                    If dijalog IsNot Nothing Then
                                        ' Disposing the timer first makes each Odgovori act on
                                        ' exactly one dialog.
                                        tajmer.Dispose()
                                        ' Lets the dialog finish loading before its controls are
                                        ' read or changed.
                                        Application.DoEvents()
                                        radnja(dijalog)
                                    End If
                                End Sub
        tajmer.Start()
    End Sub

    ' Answers the confirmation with the button that a user reads, "Yes" or "No".
    Private Sub Potvrdi(odgovor As DialogResult)
        ' Finds the button whose text equals the enum name, e.g. "No" for DialogResult.No; First
        ' throws if the dialog has no such button.
        Odgovori(Sub(dijalog) dijalog.Controls.OfType(Of Button).First(Function(gumb) gumb.Text = odgovor.ToString).PerformClick())
    End Sub

    Private Function Procitaj(stupac As String, vrijednost As Object) As Object()
        ' Only the value is a parameter; the column name is placed directly into the SQL. Single
        ' demands exactly one match. SQLite integers come back as Long, hence 9L and 2019L in the
        ' expected arrays.
        Return Izvrsi("Auti.db", "SELECT Partner, Naziv, Marka, Sasija, Registracija, Godina, Napomena1, Napomena2, DatumReg FROM Auti WHERE " & stupac & " = @p0", vrijednost).Rows.Cast(Of DataRow).Single.ItemArray
    End Function

    <Fact>
    Public Sub PocetakPrikazujePartnereIVozila()
        Dim forma = Pokreni()
        Assert.Equal({"Auto Kovač", "Bračni par Horvat", "Zagrebački transport d.o.o."}, Popis(forma.gridPartneri, "NazivDataGridViewTextBoxColumn1"))
        ' TablaAuti holds every vehicle in insertion order, not just those of the selected
        ' partner.
        Assert.Equal({"Golf", "Octavia", "Actros", "Passat"}, (From red As DataRow In forma.TablaAuti.Rows Select CStr(red("Naziv"))).ToArray)
    End Sub

    <Fact>
    Public Sub OdabirPartneraPrikazujeNjegovaVozila()
        Dim forma = Pokreni()
        ' At start the first partner, ID 5, is selected, so only its vehicles are listed.
        Assert.Equal({"Golf", "Octavia", "Passat"}, Popis(forma.gridVozila, "NazivDataGridViewTextBoxColumn"))
        Assert.Equal("Auto Kovač", forma.gridPartneri.SelectedRows(0).Cells(1).Value)
        ' Each pair is a partner row and the expected names joined by spaces; row 1, partner 9,
        ' gives "" because it owns no vehicles.
        For Each izbor In {New Object() {2, "Actros"}, New Object() {1, ""}, New Object() {0, "Golf Octavia Passat"}}
            ' Setting CurrentCell selects the row as a click would; DoEvents lets the form's
            ' handlers refilter the vehicle grid.
            forma.gridPartneri.CurrentCell = forma.gridPartneri.Rows(izbor(0)).Cells(1)
            Application.DoEvents()
            Assert.Equal(izbor(1), String.Join(" ", Popis(forma.gridVozila, "NazivDataGridViewTextBoxColumn")))
            Assert.Equal(forma.gridPartneri.Rows(izbor(0)), forma.gridPartneri.SelectedRows.Cast(Of DataGridViewRow).Single)
        Next
    End Sub

    <Fact>
    Public Sub NovoVoziloSeSpremaZaOdabranogPartnera()
        Dim forma = Pokreni()
        ' Row 1 is partner 9, which owns no vehicles, so afterwards the grid shows only the new
        ' one.
        forma.gridPartneri.CurrentCell = forma.gridPartneri.Rows(1).Cells(1)
        Dim ponuda As String() = Nothing
        Odgovori(Sub(dijalog)
                     Dim frm = CType(dijalog, Auti.frmDodaj)
                     ' The suggestions are read before typing and are expected to hold all four
                     ' names, not only the selected partner's.
                     ponuda = frm.txNaziv.AutoCompleteCustomSource.Cast(Of String).ToArray
                     frm.txNaziv.Text = "Clio"
                     frm.txMarka.Text = "Renault"
                     frm.txBrojSasije.Text = "VF1"
                     frm.nmrGodina.Value = 2019
                     frm.txRegistracija.Text = "ZG-123-AB"
                     frm.dtpDatumReg.Value = #3/4/2024#
                     frm.txNapomena.Text = "prva"
                     frm.txNapomena1.Text = "druga"
                     frm.btnDodaj.PerformClick()
                 End Sub)
        Klikni(forma.LinkLabel3)
        Assert.Equal({"Golf", "Octavia", "Actros", "Passat"}, ponuda)
        Assert.Equal(New Object() {9L, "Clio", "Renault", "VF1", "ZG-123-AB", 2019L, "prva", "druga", #3/4/2024#}, Procitaj("Naziv", "Clio"))
        Assert.Equal({"Clio"}, Popis(forma.gridVozila, "NazivDataGridViewTextBoxColumn"))

        ' With no partner at all, the vehicle keeps -1 and later changes are still stored.
        Izvrsi("Baza.db", "DELETE FROM Partneri")
        ' Povezivanje is called with the partner table now empty; the vehicle saved next is
        ' expected to get Partner -1.
        forma.Povezivanje()
        Dim greska As Exception = Nothing
        Odgovori(Sub(dijalog)
                     Dim frm = CType(dijalog, Auti.frmDodaj)
                     frm.txNaziv.Text = "Twingo"
                     frm.txMarka.Text = "Renault"
                     ' Record.Exception captures a failing save so the dialog still closes and the
                     ' failure is reported by the assertion, instead of leaving the modal open.
                     greska = Record.Exception(Sub() frm.btnDodaj.PerformClick())
                     frm.Close()
                 End Sub)
        Klikni(forma.LinkLabel3)
        Assert.Null(greska)
        Assert.Equal(-1L, Procitaj("Naziv", "Twingo")(0))
        Assert.Equal({"Twingo"}, Popis(forma.gridVozila, "NazivDataGridViewTextBoxColumn"))
        Assert.False(forma.Popunjavam)
    End Sub

    <Fact>
    Public Sub DijalogNeSpremaBezNazivaNiNakonOdustajanja()
        Dim forma = Pokreni()
        Dim greska As String = Nothing, otvoren As Boolean
        Odgovori(Sub(dijalog)
                     Dim frm = CType(dijalog, Auti.frmDodaj)
                     frm.txMarka.Text = "Renault"
                     frm.btnDodaj.PerformClick()
                     ' Read inside the handler because the dialog is gone by the time Klikni
                     ' returns.
                     greska = frm.greskica.GetError(frm.txNaziv)
                     otvoren = frm.Visible
                     ' Button2 must close the dialog without saving: the count below stays 4.
                     frm.Button2.PerformClick()
                 End Sub)
        Klikni(forma.LinkLabel3)
        Assert.Equal("Unesite naziv vozila !!!", greska)
        Assert.True(otvoren)
        Assert.Equal(4L, Izvrsi("Auti.db", "SELECT COUNT(*) FROM Auti").Rows(0)(0))

        ' Without a registration, its date is not kept either.
        Odgovori(Sub(dijalog)
                     Dim frm = CType(dijalog, Auti.frmDodaj)
                     frm.txNaziv.Text = "Clio"
                     frm.txMarka.Text = "Renault"
                     frm.btnDodaj.PerformClick()
                 End Sub)
        Klikni(forma.LinkLabel3)
        ' Partner 5 is still selected; the year defaults to the current one and every optional
        ' field stays null.
        Assert.Equal(New Object() {5L, "Clio", "Renault", DBNull.Value, DBNull.Value, CLng(Now.Year), DBNull.Value, DBNull.Value, DBNull.Value}, Procitaj("Naziv", "Clio"))
    End Sub

    <Fact>
    Public Sub UredjivanjeMijenjaOznacenoVozilo()
        Dim forma = Pokreni()
        ' Row 1 for partner 5 is the Octavia, ID 2.
        forma.gridVozila.CurrentCell = forma.gridVozila.Rows(1).Cells(1)
        Dim prikazano As Object() = Nothing
        Odgovori(Sub(dijalog)
                     Dim frm = CType(dijalog, Auti.frmDodaj)
                     ' nmrGodina.Value is a Decimal, hence 2018D below; .Date drops the time part
                     ' of the picker.
                     prikazano = {frm.txNaziv.Text, frm.txMarka.Text, frm.txBrojSasije.Text, frm.nmrGodina.Value, frm.txRegistracija.Text, frm.dtpDatumReg.Value.Date, frm.btnDodaj.Text}
                     frm.txRegistracija.Text = "ST-999-ZZ"
                     frm.dtpDatumReg.Value = #1/2/2025#
                     frm.txNapomena.Text = "servis"
                     frm.btnDodaj.PerformClick()
                 End Sub)
        Klikni(forma.LinkLabel2)
        ' In edit mode the save button shows a different text.
        Assert.Equal(New Object() {"Octavia", "Škoda", "TMB123", 2018D, "ZG-100-AA", #5/6/2023#, "Prihvati promijene"}, prikazano)
        ' Only the registration, its date and the first note change; Napomena2 stays null.
        Assert.Equal(New Object() {5L, "Octavia", "Škoda", "TMB123", "ST-999-ZZ", 2018L, "servis", DBNull.Value, #1/2/2025#}, Procitaj("ID", 2))
        Assert.Equal(4L, Izvrsi("Auti.db", "SELECT COUNT(*) FROM Auti").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub BrisanjeBriseSamoOznacenaVozila()
        Dim forma = Pokreni()
        ' Row 2 for partner 5 is the Passat, ID 4.
        forma.gridVozila.CurrentCell = forma.gridVozila.Rows(2).Cells(1)
        Potvrdi(DialogResult.No)
        Klikni(forma.LinkLabel1)
        Assert.Equal(4L, Izvrsi("Auti.db", "SELECT COUNT(*) FROM Auti").Rows(0)(0))

        Potvrdi(DialogResult.Yes)
        Klikni(forma.LinkLabel1)
        ' Only ID 4 is removed; the Actros of partner 3 stays.
        Assert.Equal({"Golf", "Octavia", "Actros"}, Izvrsi("Auti.db", "SELECT Naziv FROM Auti ORDER BY ID").Rows.Cast(Of DataRow).Select(Function(red) CStr(red(0))))
        Assert.Equal({"Golf", "Octavia"}, Popis(forma.gridVozila, "NazivDataGridViewTextBoxColumn"))
        ' The form's full table drops to three rows, including the Actros, which the filtered grid
        ' does not show.
        Assert.Equal(3, forma.TablaAuti.Rows.Count)
    End Sub

End Class
