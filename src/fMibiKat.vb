' Drives a data-entry form that adds new media to the tBuch table over the connection cnDB. On
' load the configuration and database are checked, lists are filled and every media field is
' disabled, so only the media-number box is active. A number is then accepted as typed after a
' free-check in Validating, or found by cmdNext or cmdLast, and either path enables the media-type
' list. cmdSav stores the medium and puts the form back into number entry. bKey tracks unsaved
' input across these steps, and the sA1W…sVlg fields carry author, series and publisher values
' from one save to the next for the repeat buttons.
Imports System.ComponentModel
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class fMibiKat
    Inherits System.Windows.Forms.Form

    Private sA1W As String
    Private sA2W As String
    Private sA3W As String
    Private sRW As String
    Private sVlg As String
    ''' <summary>
    ''' True once input has started for the current medium; cmdRetM_Click asks before closing only
    ''' while it is set, and load and save reset it.
    ''' </summary>
    Private bKey As Boolean
    Private components As System.ComponentModel.IContainer

    Public WithEvents lstVerlag As ComboBox
    Public WithEvents txtEJahr As TextBox
    Public WithEvents txtAufl As TextBox
    Public WithEvents txtBeilag As TextBox
    Public WithEvents txtUmfang As TextBox
    Public WithEvents txtBNr As TextBox
    Public WithEvents cmdLast As Button
    Public WithEvents cmdNext As Button
    Public WithEvents lstMedArt As ComboBox
    Public WithEvents txtZudat As TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub fMibiKat_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CenterToScreen()
        SetGlobals()
        Text = "Katalogisieren für MikroBibN  (Version " & VERSION & " vom " & VDATUM & ")"
        ' The repeat values start empty each time the form opens; they are not kept in the
        ' configuration file.
        sA1W = ""
        sA2W = ""
        sA3W = ""
        sRW = ""
        sVlg = ""
        MedienFelderLeeren()
        KonfigurationsPfadOk()
        ' A missing configuration file is created at once, so the close handler's MakeConfigFile
        ' always has a file to write.
        If GetConfigFile() = False Then MakeConfigFile()
        If GetDbFile() = False Then Close() : Exit Sub
        ' Lists are filled only after the database has passed this check; on failure the form
        ' closes before any list or field is touched.
        If DbOk() = False Then
            MsgBox("Die von Ihnen gewählte Datenbank" & vbCrLf &
                   sDbFil & vbCrLf &
                   "hat keine gültige MikroBibN Kennung!" &
                   "Das Programm wird abgebrochen!", vbCritical, "Fehler in der Datenbank")
            Close()
            Exit Sub
        End If
        ListenFuellen()
        VerlagsListeFuellen()
        MedienFelderDeaktivieren()
        ' Leaves the form in number entry: only the pink number box is editable and focused, both
        ' number-finding buttons are on, and no input counts as pending.
        txtBNr.BackColor = cROSA : txtBNr.ReadOnly = False : txtBNr.Text = "" : cmdNext.Enabled = True : cmdLast.Enabled = True : txtBNr.Select() : bKey = False
    End Sub
    Private Sub fMibiKat_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        MakeConfigFile()
    End Sub
    Private Sub txtBNr_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBNr.KeyDown
        txtBNr.BackColor = cROSA : txtBNr.ForeColor = Color.Black
        ' Moving focus to the media-type list makes txtBNr lose focus, which raises
        ' txtBNr_Validating for the typed number.
        If e.KeyCode = Keys.Enter Then lstMedArt.Select()
        bKey = True
    End Sub
    Private Sub txtBNr_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtBNr.Validating
        ' The pointer position is checked against both number buttons because clicking one of them
        ' also takes focus from txtBNr; validation is then skipped so that button's own handler
        ' sets the number.
        Dim pt As Point = cmdNext.PointToClient(Cursor.Position)
        Dim pt1 As Point = cmdLast.PointToClient(Cursor.Position)
        Dim buttonRect As Rectangle = cmdNext.ClientRectangle
        Dim buttonRect1 As Rectangle = cmdLast.ClientRectangle
        Dim res0 As Boolean = buttonRect.Contains(pt)
        Dim res1 As Boolean = buttonRect1.Contains(pt1)
        If (res0 Or res1) Then Exit Sub
        ' BarCode is read with 13 as its second argument, and its result goes straight into the
        ' count query.
        Dim sSQL As String = "" : Dim sNr As String = BarCode(txtBNr, 13).ToString() : Dim sTit As String = ""
        sSQL = "SELECT Count(SYS) AS Anz FROM tBuch WHERE BUCHNR=" & sNr & ";"
        Try
            Dim iAnz As Integer = 0
            Using oleCmd As New OleDbCommand(sSQL, cnDB)
                iAnz = CInt(oleCmd.ExecuteScalar)
            End Using
            ' A free number is passed to cmdNext_Click, which keeps it because no row equals it,
            ' and enables the media-type list; a number in use cancels the focus change.
            If iAnz < 1 Then
                cmdNext_Click(sender, e)
            Else
                sTit = "Die Mediennummer wird schon verwendet!" & vbCrLf &
                       "Bitte geben Sie eine andere Mediennummer ein."
                MsgBox(sTit, vbQuestion, "Unzulässige Mediennummer")
                e.Cancel = True
                lstMedArt.Select()
            End If
        Catch ex As Exception
            sTit = "Fehler txtBNr_Validating()"
            MsgBox(ex.Message, vbCritical, sTit)
        End Try
    End Sub
    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNext.Click
        bKey = True
        ' Empty or non-positive input is raised to 1, so the search for a free number starts at 1
        ' or above.
        Dim i As Integer = BarCode(txtBNr, 13) : If i < 1 Then i = 1
        Dim sNr As String = CStr(i)
        txtBNr.Text = sNr
        Dim dv As DataView = HoleNummern(sNr)
        ' With no rows at or above it, the number is free and stays as typed, like any other free
        ' number.
        ' Walks upward while the rows match i, one after another, and stops at the first gap. This
        ' relies on the rows being in ascending BUCHNR order, starting at i. Example: i = 5 and
        ' rows 5, 6, 7, 9 give i = 8. If the first row is 6, i stays 5.
        For j As Integer = 0 To dv.Count() - 1
            If i <> CInt(dv.Item(j).Item("BUCHNR")) Then Exit For
            i += 1
        Next
        txtBNr.Text = CStr(i)
        ' The media type is the only field enabled here; the number is in place before any other
        ' media data is entered.
        lstMedArt.Enabled = True : lstMedArt.BackColor = cMED : lstMedArt.Select()
        lstMedArt.BackColor = cROSA
    End Sub
    Private Sub cmdLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLast.Click
        bKey = True
        Dim sSQL As String = ""
        Dim sTit As String = ""
        Try
            sSQL = "SELECT Max(BUCHNR) AS MaxNNr FROM tBuch;"
            Using cmd As New OleDbCommand(sSQL, cnDB)
                ' The next number after the highest in use, for example 418 when the maximum is
                ' 417. On an empty table Max gives DBNull, CInt throws, and the catch shows the
                ' error instead of a number.
                txtBNr.Text = CStr(CInt(cmd.ExecuteScalar) + 1)
            End Using
            lstMedArt.Enabled = True : lstMedArt.BackColor = cMED : lstMedArt.Select()
            lstMedArt.BackColor = cROSA
        Catch ex As Exception
            sTit = "Fehler beim Suchen der letzten Mediennummer"
            MsgBox(ex.Message, vbCritical, sTit)
        End Try
    End Sub
    Private Sub cmdSav_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSav.Click
        Dim sTit As String = Trim(txtTitel.Text)
        ' Failed input checks leave the method before the wait cursor is set, so no cursor reset
        ' is needed on that path.
        If EingabenOK() = False Then Exit Sub
        Cursor = Cursors.WaitCursor
        If HatDuplikat(sTit) Then
            If MsgBox("Es gibt bereits ein Medium mit gleichem Titel!" & vbCrLf &
                   "Wollen Sie dieses Medium trotzdem aufnehmen?",
                   vbQuestion + vbYesNo, "Möglicherweise ein Duplikat") = vbYes Then
                MediumNeuAnlegen()
            End If
        Else
            MediumNeuAnlegen()
        End If
        ' These values are remembered even when the duplicate question was answered No and nothing
        ' was stored.
        sA1W = lstAutor.Text : sA2W = lstAutor2.Text : sA3W = lstAutor3.Text : sRW = txtReihe.Text : sVlg = lstVerlag.Text
        MedienFelderLeeren()
        MedienFelderDeaktivieren()
        ' Returns the form to the same number-entry state the load handler ends in.
        txtBNr.BackColor = cROSA : txtBNr.ReadOnly = False : txtBNr.Text = "" : txtBNr.Select() : bKey = False
        Cursor = Cursors.Default
    End Sub
    Private Sub cmdRetM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRetM.Click
        ' Without pending input the form closes at once; with it, No keeps the form open and the
        ' data stays in place.
        If bKey Then
            Dim answer As Integer = MsgBox("In einigen Feldern wurden Daten geändert," & vbCrLf &
                                "Möchten Sie die Eingabemaske dennoch verlassen" & vbCrLf &
                                "ohne diese Daten zu speichern (ja/nein)?",
                                 vbQuestion + vbYesNo, "Offenene Mediendaten")
            If answer = vbYes Then Close()
        Else
            Close()
        End If
    End Sub
    Private Sub cmdINet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdINet.Click
        Dim sIsbn As String = ""
        Dim sWebText As String = ""
        Dim iPos0 As Integer = 0
        Dim iPos1 As Integer = 0
        txtIsbn.BackColor = cMED
        ' The normalized ISBN replaces the text the user typed before the lookup runs.
        sIsbn = ISBNnr2(txtIsbn.Text) : txtIsbn.Text = sIsbn
        If sIsbn = "" Then
            MsgBox("Es wurder keine EAN/ISBN Nummer angegeben!" & vbCrLf &
                   "Die Internetsuche wird abgebrochen.", vbExclamation, "Internetsuche")
            Exit Sub
        End If
        sWebText = HoleWebText(sSrcH & sIsbn)
        ' HoleWebText returns "---" when no page text is available; the search then stops without
        ' a message.
        If sWebText = "---" Then Exit Sub
        ' The search starts at character 6000. InStr is 1-based and Substring is 0-based, so
        ' adding 10 to the 1-based start of the 11-character marker id="medium- gives the 0-based
        ' index of the first character after the hyphen. If the marker starts at 7000, iPos0 is
        ' 7010.
        iPos0 = InStr(6000, sWebText, "id=""medium-", CompareMethod.Text) + 10
        ' Subtracting 1 from the 1-based position of the closing quote gives its 0-based index, so
        ' the substring ends just before the quote and MedID is exactly the text between the
        ' marker and ">.
        iPos1 = InStr(iPos0 + 1, sWebText, """>", CompareMethod.Text) - 1
        Dim MedID As String = sWebText.Substring(iPos0, iPos1 - iPos0)
        Try
            ' The conversion is only a check that MedID is numeric; text that is not an integer is
            ' treated as no hit.
            Dim Id As Integer = CType(MedID, Integer)
        Catch ex As Exception
            MsgBox("Leider kein Treffer für diese ISBN!", vbExclamation + vbOKOnly, "Internetsuche")
            Exit Sub
        End Try
        ' The second request uses the extracted ID, and the page text has its HTML entities turned
        ' into umlauts before Mab2Buch reads it into the fields.
        sWebText = HoleWebText(sSrcB & MedID)
        sWebText = HTML2Umlaut(sWebText)
        Mab2Buch(sWebText) : bKey = True
    End Sub
    Private Sub cmdVA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdVA.Click
        ' Author 1 is always passed to Umdrehen; authors 2 and 3 are added only when not blank.
        ' Authors A, blank, C give Umdrehen(A) & "; " & Umdrehen(C).
        Dim sVerf As String = Umdrehen((lstAutor.Text))
        Dim sVx As String = ""
        sVx = Trim(lstAutor2.Text)
        If Len(sVx) > 0 Then
            sVerf = sVerf & "; " & Umdrehen(sVx)
        End If
        sVx = Trim(lstAutor3.Text)
        If Len(sVx) > 0 Then
            sVerf = sVerf & "; " & Umdrehen(sVx)
        End If
        txtVerf.Text = sVerf
        txtUmfang.Select() : bKey = True
    End Sub
    Private Sub cmdAW1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAW1.Click
        ' Each repeat button sets one field and moves focus to the next repeat button or field in
        ' entry order.
        lstAutor.Text = sA1W : cmdAW2.Select()
    End Sub
    Private Sub cmdAW2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAW2.Click
        lstAutor2.Text = sA2W : cmdAW3.Select()
    End Sub
    Private Sub cmdAW3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAW3.Click
        lstAutor3.Text = sA3W : txtPers1.Select()
    End Sub
    Private Sub cmdVLW_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdVLW.Click
        lstVerlag.Text = sVlg : txtBeilag.Select()
    End Sub
    Private Sub cmdWRhe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdWRhe.Click
        txtReihe.Text = sRW : txtBand.Select()
    End Sub
    Private Sub MedienFelderLeeren()
        ' The media type and date added are cleared too, so a new number always starts from an
        ' empty form.
        lstMedArt.Text = Nothing : txtZudat.Text = "" : txtIsbn.Text = "" : lstSys.Text = Nothing : txtPlatz.Text = "" : txtWabu.Text = ""
        txtTitel.Text = "" : txtTitel2.Text = "" : txtReihe.Text = "" : txtBand.Text = "" : txtUReihe.Text = ""
        lstAutor.Text = Nothing : lstAutor2.Text = Nothing : lstAutor3.Text = Nothing : txtPers1.Text = "" : txtPers2.Text = "" : txtPers3.Text = ""
        txtVerf.Text = "" : txtUmfang.Text = "" : lstVerlag.Text = Nothing : txtBeilag.Text = "" : txtAufl.Text = "" : txtEJahr.Text = ""
        txtBem.Text = "" : txtSchlW.Text = "" : txtAnot.Text = ""
    End Sub
    Private Sub MedienFelderDeaktivieren()
        ' Unlike MedienFelderAktivieren, this also disables the media-type list; number selection
        ' enables it again on its own.
        lstMedArt.Enabled = False : txtZudat.Enabled = False : txtIsbn.Enabled = False : lstSys.Enabled = False
        txtPlatz.Enabled = False : txtWabu.Enabled = False
        txtTitel.Enabled = False : txtTitel2.Enabled = False : txtReihe.Enabled = False : txtBand.Enabled = False
        txtUReihe.Enabled = False
        lstAutor.Enabled = False : lstAutor2.Enabled = False : lstAutor3.Enabled = False
        txtPers1.Enabled = False : txtPers2.Enabled = False : txtPers3.Enabled = False : txtVerf.Enabled = False
        txtUmfang.Enabled = False : lstVerlag.Enabled = False : txtBeilag.Enabled = False
        txtAufl.Enabled = False : txtEJahr.Enabled = False : txtBem.Enabled = False : txtSchlW.Enabled = False
        txtAnot.Enabled = False
        lstMedArt.BackColor = cGRAU : txtZudat.BackColor = cGRAU : txtIsbn.BackColor = cGRAU : lstSys.BackColor = cGRAU
        txtPlatz.BackColor = cGRAU : txtWabu.BackColor = cGRAU
        txtTitel.BackColor = cGRAU : txtTitel2.BackColor = cGRAU : txtReihe.BackColor = cGRAU
        txtBand.BackColor = cGRAU : txtUReihe.BackColor = cGRAU
        lstAutor.BackColor = cGRAU : lstAutor2.BackColor = cGRAU : lstAutor3.BackColor = cGRAU
        txtPers1.BackColor = cGRAU : txtPers2.BackColor = cGRAU : txtPers3.BackColor = cGRAU : txtVerf.BackColor = cGRAU
        txtUmfang.BackColor = cGRAU : lstVerlag.BackColor = cGRAU : txtBeilag.BackColor = cGRAU
        txtAufl.BackColor = cGRAU : txtEJahr.BackColor = cGRAU : txtBem.BackColor = cGRAU : txtSchlW.BackColor = cGRAU
        txtAnot.BackColor = cGRAU
    End Sub
    Private Sub MedienFelderAktivieren()
        ' The date added is always filled with today's date as dd.MM.yyyy when the fields open;
        ' the user can still change it.
        txtZudat.Text = Format(dHeute, "dd.MM.yyyy")
        ' lstMedArt is left out here, since it is already enabled after a number has been chosen.
        txtZudat.Enabled = True : txtIsbn.Enabled = True : lstSys.Enabled = True
        txtPlatz.Enabled = True : txtWabu.Enabled = True
        txtTitel.Enabled = True : txtTitel2.Enabled = True : txtReihe.Enabled = True : txtBand.Enabled = True
        txtUReihe.Enabled = True
        lstAutor.Enabled = True : lstAutor2.Enabled = True : lstAutor3.Enabled = True
        txtPers1.Enabled = True : txtPers2.Enabled = True : txtPers3.Enabled = True : txtVerf.Enabled = True
        txtUmfang.Enabled = True : lstVerlag.Enabled = True : txtBeilag.Enabled = True
        txtAufl.Enabled = True : txtEJahr.Enabled = True : txtBem.Enabled = True : txtSchlW.Enabled = True
        txtAnot.Enabled = True
        MedienFelderNormalFarbe()
    End Sub
End Class
