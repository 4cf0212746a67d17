''' <summary>
''' Adds or edits one vehicle row of Form1.TablaAuti, with the mode chosen by Uredi. The caller sets
''' Redak and Uredi before showing the form. Once the form is shown, Povezi builds autocomplete
''' lists from the existing rows and fills the controls when editing. The button runs Provijera,
''' copies the controls back into Redak, then adds the row or accepts its changes, and closes the
''' form.
''' </summary>
Public Class frmDodaj

    ' kreiraj novi redak u tablici ORI napuni polja ORI samo sejvaj promeyne
    Private mUredi As Boolean
    ''' <summary>
    ''' The row is read and written in place, and it must be set before the button is clicked, since
    ''' the click handler writes into it without a check.
    ''' </summary>
    Private mRedak As DataRow
    ' nisu u tablici auti, ali su bitni, za konekciju AUTI s klijentima i financijama
    Private mPartner As Integer

    ''' <summary>
    ''' Distinct names and makes from the existing table, offered as suggestions in the two text
    ''' boxes.
    ''' </summary>
    Private AutoNaziv As AutoCompleteStringCollection
    Private AutoMarka As AutoCompleteStringCollection

    Public Property Redak() As DataRow
        Get
            Return mRedak
        End Get
        Set(ByVal value As DataRow)
            mRedak = value
        End Set
    End Property

    Public Property Uredi() As Boolean
        Get
            Return mUredi
        End Get
        Set(ByVal value As Boolean)
            mUredi = value
            ' Setting the mode also relabels the button.
            If mUredi Then
                btnDodaj.Text = "Prihvati promijene"
            Else
                btnDodaj.Text = "Dodaj"
            End If
        End Set
    End Property

    Public Property Partner() As Integer
        Get
            Return mPartner
        End Get
        Set(ByVal value As Integer)
            mPartner = value
        End Set
    End Property

    Private Sub frmDodaj_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        ' Povezi is queued to run after Shown returns, so the form paints before the table is
        ' scanned.
        BeginInvoke(New MethodInvoker(AddressOf Povezi))
    End Sub

    Private Sub Povezi()

        AutoNaziv = New AutoCompleteStringCollection
        AutoMarka = New AutoCompleteStringCollection

        If Form1.TablaAuti.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To Form1.TablaAuti.Rows.Count - 1
                ' The Contains check keeps each value once, so three rows with the same make give
                ' one suggestion.
                If Not AutoNaziv.Contains(Form1.TablaAuti.Rows(i)("Naziv").ToString) Then
                    AutoNaziv.Add(Form1.TablaAuti.Rows(i)("Naziv").ToString)
                End If
                If Not AutoMarka.Contains(Form1.TablaAuti.Rows(i)("Marka").ToString) Then
                    AutoMarka.Add(Form1.TablaAuti.Rows(i)("Marka").ToString)
                End If
            Next
        End If

        txMarka.AutoCompleteCustomSource = AutoMarka
        txNaziv.AutoCompleteCustomSource = AutoNaziv

        ' Fields are filled only when editing with a row set; otherwise the registration date
        ' starts at today and the year at the current year.
        If mUredi And Not mRedak Is Nothing Then
            txNaziv.Text = mRedak("Naziv").ToString
            txMarka.Text = mRedak("Marka").ToString
            txBrojSasije.Text = mRedak("Sasija").ToString
            nmrGodina.Value = mRedak("Godina")

            txRegistracija.Text = mRedak("Registracija").ToString
            ' A null date falls back to today, because the date picker cannot show an empty value.
            If Not mRedak("DatumReg").Equals(DBNull.Value) Then
                dtpDatumReg.Value = mRedak("DatumReg")
            Else
                dtpDatumReg.Value = Now
            End If
            If Not mRedak("Napomena1").Equals(DBNull.Value) Then
                txNapomena.Text = mRedak("Napomena1").ToString
            End If
            If Not mRedak("Napomena2").Equals(DBNull.Value) Then
                txNapomena1.Text = mRedak("Napomena2").ToString
            End If

        Else
            dtpDatumReg.Value = Now
            nmrGodina.Value = Now.Year
        End If


    End Sub

    Private Function Provijera() As Boolean
        Dim success As Boolean = True

        ' Only name and make are required, and each check sets or clears its own error mark, so
        ' both can show at once.
        If txNaziv.TextLength = 0 Then
            greskica.SetError(txNaziv, "Unesite naziv vozila !!!")
            success = False
        Else
            greskica.SetError(txNaziv, String.Empty)
        End If

        If txMarka.TextLength = 0 Then
            greskica.SetError(txMarka, "Unesite marku vozila !!!")
            success = False
        Else
            greskica.SetError(txMarka, String.Empty)
        End If

        Return success

    End Function

    Private Sub btnDodaj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDodaj.Click

        If Not Provijera() Then
            Exit Sub
        End If

        mRedak.BeginEdit()
        mRedak("Naziv") = txNaziv.Text
        mRedak("Marka") = txMarka.Text
        ' Empty optional boxes are stored as DBNull, not as empty strings.
        If txBrojSasije.TextLength > 0 Then
            mRedak("Sasija") = txBrojSasije.Text
        Else
            mRedak("Sasija") = DBNull.Value
        End If
        mRedak("Godina") = Convert.ToInt32(nmrGodina.Value)
        ' The date is saved only together with a registration number, and without one both columns
        ' become DBNull, whatever the picker shows.
        If txRegistracija.TextLength > 0 Then
            mRedak("Registracija") = txRegistracija.Text
            mRedak("DatumReg") = dtpDatumReg.Value
        Else
            mRedak("Registracija") = DBNull.Value
            mRedak("DatumReg") = DBNull.Value
        End If
        If txNapomena.TextLength > 0 Then
            mRedak("Napomena1") = txNapomena.Text
        Else
            mRedak("Napomena1") = DBNull.Value
        End If
        If txNapomena1.TextLength > 0 Then
            mRedak("Napomena2") = txNapomena1.Text
        Else
            mRedak("Napomena2") = DBNull.Value
        End If

        mRedak.EndEdit()
        ' A new row joins the table only after EndEdit, while an edited row already belongs to it,
        ' so its changes are accepted in place.
        If Not mUredi Then
            Form1.TablaAuti.Rows.Add(mRedak)
        Else
            mRedak.AcceptChanges()
        End If
        Me.Close()

    End Sub
End Class
