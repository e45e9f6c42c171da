' Handles the entry fields of this form, loads a record text into them and supplies test data.
' Every input tints itself with mMbnFarbe.cMEDA while focused. The Enter key walks focus along two
' fixed chains of fields: one ends on cmdVA and the other on cmdSav. Any keystroke or list pick
' sets the shared flag bKey. Mab2Buch spreads a tagged record over the fields, reading each value
' through MabText and the keywords through FindeObwStichwort; HoleWebText fetches a page as text
' and HTML2Umlaut turns the listed entities back into characters.
Partial Public Class fMibiKat
	Inherits System.Windows.Forms.Form

	'Wird vom Windows-Formular-Designer benötigt.

	Public WithEvents cmdSav As Button

#Region " Maussteuerung (Textboxfarbe wechseln) "

	' ======Reihe
	Private Sub txtReihe_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtReihe.Enter
		' Each field turns cMEDA while focused and back to cMED on Leave; a new field needs both
		' handlers or its highlight stays.
		txtReihe.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtReihe_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtReihe.Leave
		txtReihe.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Band
	Private Sub txtBand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBand.KeyDown
		' Enter moves focus along the first chain: Band, Untereihe, the three author lists, the
		' three person boxes, then cmdVA. The key is not marked as handled, so the control still
		' receives it.
		If e.KeyCode = Keys.Enter Then txtUReihe.Select()
		' bKey is set for every key pressed in the field, not only for Enter, so any typing raises
		' the flag.
		bKey = True
	End Sub
	Private Sub txtBand_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtBand.Enter
		txtBand.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtBand_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtBand.Leave
		txtBand.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Untereihe
	Private Sub txtUReihe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUReihe.KeyDown
		If e.KeyCode = Keys.Enter Then lstAutor.Select()
		bKey = True
	End Sub
	Private Sub txtUReihe_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtUReihe.Enter
		txtUReihe.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtUReihe_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtUReihe.Leave
		txtUReihe.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Autor
	Private Sub lstAutor_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstAutor.SelectedIndexChanged
		' Picking an entry in the list raises bKey as well, so a choice made with the mouse counts
		' the same as typing.
		bKey = True
	End Sub
	Private Sub lstAutor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstAutor.KeyDown
		If e.KeyCode = Keys.Enter Then lstAutor2.Select()
		bKey = True
	End Sub
	Private Sub lstAutor_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles lstAutor.Enter
		lstAutor.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub lstAutor_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles lstAutor.Leave
		lstAutor.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Autor2
	Private Sub lstAutor2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstAutor2.SelectedIndexChanged
		bKey = True
	End Sub
	Private Sub lstAutor2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstAutor2.KeyDown
		If e.KeyCode = Keys.Enter Then lstAutor3.Select()
		bKey = True
	End Sub
	Private Sub lstAutor2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles lstAutor2.Enter
		lstAutor2.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub lstAutor2_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles lstAutor2.Leave
		lstAutor2.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Autor3
	Private Sub lstAutor3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstAutor3.SelectedIndexChanged
		bKey = True
	End Sub
	Private Sub lstAutor3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstAutor3.KeyDown
		' The author lists end here, and focus goes on to the first of the three person boxes.
		If e.KeyCode = Keys.Enter Then txtPers1.Select()
		bKey = True
	End Sub
	Private Sub lstAutor3_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles lstAutor3.Enter
		lstAutor3.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub lstAutor3_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles lstAutor3.Leave
		lstAutor3.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Pers1===
	Private Sub txtPers1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPers1.KeyDown
		If e.KeyCode = Keys.Enter Then txtPers2.Select()
		bKey = True
	End Sub
	Private Sub txtPers1_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtPers1.Enter
		txtPers1.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtPers1_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtPers1.Leave
		txtPers1.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Pers2===
	Private Sub txtPers2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPers2.KeyDown
		If e.KeyCode = Keys.Enter Then txtPers3.Select()
		bKey = True
	End Sub
	Private Sub txtPers2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtPers2.Enter
		txtPers2.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtPers2_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtPers2.Leave
		txtPers2.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Pers3===
	Private Sub txtPers3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPers3.KeyDown
		' The first chain ends on the button cmdVA instead of another input field.
		If e.KeyCode = Keys.Enter Then cmdVA.Select()
		bKey = True
	End Sub
	Private Sub txtPers3_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtPers3.Enter
		txtPers3.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtPers3_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtPers3.Leave
		txtPers3.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Verfasserangabe
	Private Sub txtVerf_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVerf.KeyDown
		' The second chain starts here and runs through Verfasserangabe, Umfang, Verlag, Beilage,
		' Auflage, Erscheinungsjahr, Bemerkungen, Suchwort and Anot, ending on cmdSav.
		If e.KeyCode = Keys.Enter Then txtUmfang.Select()
		bKey = True
	End Sub
	Private Sub txtVerf_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtVerf.Enter
		txtVerf.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtVerf_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtVerf.Leave
		txtVerf.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Umfang
	Private Sub txtUmfang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUmfang.KeyDown
		If e.KeyCode = Keys.Enter Then lstVerlag.Select()
		bKey = True
	End Sub
	Private Sub txtUmfang_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtUmfang.Enter
		txtUmfang.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtUmfang_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtUmfang.Leave
		txtUmfang.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Verlag
	Private Sub lstVerlag_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstVerlag.SelectedIndexChanged
		bKey = True
	End Sub
	Private Sub lstVerlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstVerlag.KeyDown
		If e.KeyCode = Keys.Enter Then txtBeilag.Select()
		bKey = True
	End Sub
	Private Sub lstVerlag_Enter(sender As Object, e As EventArgs) Handles lstVerlag.Enter
		lstVerlag.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub lstVerlag_Leave(sender As Object, e As EventArgs) Handles lstVerlag.Leave
		lstVerlag.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Beilage
	Private Sub txtBeilag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBeilag.KeyDown
		If e.KeyCode = Keys.Enter Then txtAufl.Select()
		bKey = True
	End Sub
	Private Sub txtBeilag_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtBeilag.Enter
		txtBeilag.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtBeilag_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtBeilag.Leave
		txtBeilag.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Auflage
	Private Sub txtAufl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAufl.KeyDown
		If e.KeyCode = Keys.Enter Then txtEJahr.Select()
		bKey = True
	End Sub
	Private Sub txtAufl_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtAufl.Enter
		txtAufl.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtAufl_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtAufl.Leave
		txtAufl.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Erscheinungsjahr
	Private Sub txtEJahr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEJahr.KeyDown
		If e.KeyCode = Keys.Enter Then txtBem.Select()
		bKey = True
	End Sub
	Private Sub txtEJahr_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtEJahr.Enter
		txtEJahr.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtEJahr_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtEJahr.Leave
		txtEJahr.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Bemerkungen
	Private Sub txtBem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBem.KeyDown
		If e.KeyCode = Keys.Enter Then txtSchlW.Select()
		bKey = True
	End Sub
	Private Sub txtBem_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBem.Enter
		txtBem.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtBem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBem.Leave
		txtBem.BackColor = mMbnFarbe.cMED
	End Sub

	' ======Suchw
	Private Sub txtSchlW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchlW.KeyDown
		If e.KeyCode = Keys.Enter Then txtAnot.Select()
		bKey = True
	End Sub
	Private Sub txtSchlW_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchlW.Enter
		txtSchlW.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtSchlW_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchlW.Leave
		txtSchlW.BackColor = mMbnFarbe.cMED
	End Sub


	' ======Anot
	Private Sub txtAnot_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAnot.KeyDown
		' Select() on a button only gives it focus and does not click it, so the record is not
		' saved by this key.
		If e.KeyCode = Keys.Enter Then cmdSav.Select()
		bKey = True
	End Sub
	Private Sub txtAnot_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnot.Enter
		txtAnot.BackColor = mMbnFarbe.cMEDA
	End Sub
	Private Sub txtAnot_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnot.Leave
		txtAnot.BackColor = mMbnFarbe.cMED
	End Sub
#End Region

	Private Function HoleWebText(ByVal sUrl As String) As String
		Dim sStrom As IO.Stream = Nothing
		Dim sWLeser As IO.StreamReader = Nothing
		' "---" is both the start value and the value set again on failure, so any error returns
		' it and only a completed read returns the page text.
		Dim sWebText As String = "---"

		Try
			'Lies(Download) die gesamte Web-Seite und füge Sie an sWebText an
			' Request auf Webseite erstellen und absetzen...
			sStrom = Net.WebRequest.Create(sUrl).GetResponse().GetResponseStream()
			' A StreamReader built without an encoding argument reads UTF-8 unless a byte-order
			' mark names another encoding.
			sWLeser = New IO.StreamReader(sStrom)
			sWebText = sWLeser.ReadToEnd

		Catch ex As Exception
			' The message box blocks until the user closes it, and the function then returns
			' normally with "---" instead of passing the exception on.
			MsgBox("Verbindungsfehler zur Webseite biblio.at!" & vbNewLine & ex.Message,
			  MsgBoxStyle.Critical, "Fehler in HoleWebText()")
			sWebText = "---"

		Finally
			' Reader and stream are closed whether the reading ended or failed.
			If Not sWLeser Is Nothing Then sWLeser.Close()
			If Not sStrom Is Nothing Then sStrom.Close()
			' The result is assigned inside Finally, so it is set on the success path and on the
			' error path alike.
			HoleWebText = sWebText
		End Try
	End Function

	''' <summary>
	''' Each Replace runs over the whole string in chain order. Only the entity names listed here
	''' are replaced, and any other entity stays as literal text. Example: "M&amp;uuml;ller
	''' &amp;lt;Hg.&amp;gt;" becomes "Müller &lt;Hg.&gt;".
	''' </summary>
	Private Function HTML2Umlaut(ByVal sHtml As String) As String
		' &amp; is decoded before the named entities, so "&amp;auml;" ends up as "ä", not
		' "&auml;".
		'"¬"
		Return sHtml _
			.Replace("¬", "").Replace("&not;", "") _
			.Replace("&amp;", "&") _
			.Replace("&Auml;", "Ä") _
			.Replace("&auml;", "ä") _
			.Replace("&Ouml;", "Ö") _
			.Replace("&ouml;", "ö") _
			.Replace("&Uuml;", "Ü") _
			.Replace("&uuml;", "ü") _
			.Replace("&szlig;", "ß") _
			.Replace("&eacute;", "e") _
			.Replace("&comma;", ",") _
			.Replace("&colon;", ":") _
			.Replace("&period;", ".") _
			.Replace("&lsqb;", "[") _
			.Replace("&rsqb;", "]") _
			.Replace("&lpar;", "(") _
			.Replace("&rpar;", ")") _
			.Replace("&lbrack;", "[") _
			.Replace("&rbrack;", "]") _
			.Replace("&quest;", "?") _
			.Replace("&sol;", "/") _
			.Replace("&excl;", "!") _
			.Replace("&lt;", "<") _
			.Replace("&gt;", ">") _
			.Replace("&quot;", Chr(34)) _
			.Replace("&bdquo;", Chr(34)) _
			.Replace("&hellip;", "...")
	End Function

	''' <summary>
	''' Overwrites the form fields from the record text. A field whose tag is missing gets "" and
	''' loses its old value. txtIsbn, txtUReihe, txtAnot, lstSys, txtPlatz and txtWabu are not
	''' touched here.
	''' </summary>
	Private Sub Mab2Buch(ByVal sMAB As String)
		Dim sA1, sA2 As String
		Dim sTit As String

		' The trimmed tag 100 decides which value fills lstAutor. If it has text, 100 goes to
		' lstAutor and 100b to txtPers1; if it is empty, 100b moves into lstAutor and txtPers1 is
		' cleared.
		sA1 = Trim(MabText(sMAB, "100"))
		sA2 = MabText(sMAB, "100b")
		If sA1 <> "" Then
			lstAutor.Text = sA1  ' Mag-Name
			txtPers1.Text = sA2
		Else
			lstAutor.Text = sA2  ' Nach-Name
			txtPers1.Text = ""
		End If
		' The second and third authors take tags 104 and 108 and their b-tags directly, without
		' the fallback used for the first author.
		lstAutor2.Text = MabText(sMAB, "104") : txtPers2.Text = MabText(sMAB, "104b")
		lstAutor3.Text = MabText(sMAB, "108") : txtPers3.Text = MabText(sMAB, "108b")
		txtTitel.Text = Trim(MabText(sMAB, "331"))
		sTit = Trim(MabText(sMAB, "335"))
		' A subtitle that is just "Roman" is dropped in any letter case, because ToUpper makes
		' "roman" and "Roman" both match.
		If sTit.ToUpper = "ROMAN" Then sTit = ""
		txtTitel2.Text = sTit
		txtVerf.Text = MabText(sMAB, "359")
		txtReihe.Text = MabText(sMAB, "360")
		txtBand.Text = MabText(sMAB, "455")
		txtAufl.Text = MabText(sMAB, "403")
		' Square brackets are stripped from 410 before it is joined with 412.
		sA1 = MabText(sMAB, "410") : sA1 = sA1.Replace("[", "") : sA1 = sA1.Replace("]", "")
		sA2 = MabText(sMAB, "412")
		' When both are present the result is "412; 410". Example: 410 "[Wien]" and 412 "Verlag X"
		' give "Verlag X; Wien". When either is empty, the other stands alone.
		If sA2 = "" Then
			lstVerlag.Text = sA1
		Else
			If sA1 = "" Then
				lstVerlag.Text = sA2
			Else
				lstVerlag.Text = sA2 & "; " & sA1
			End If
		End If
		If sA1 = "" Then lstVerlag.Text = sA2
		txtEJahr.Text = MabText(sMAB, "425")
		txtUmfang.Text = MabText(sMAB, "433")  ' ISBD beachten
		txtBem.Text = MabText(sMAB, "501")
		txtBeilag.Text = MabText(sMAB, "529")
		' The keywords come from the scan for 902 markers, not from a single MabText lookup.
		txtSchlW.Text = FindeObwStichwort(sMAB)  ' hinzufügen
	End Sub   ' Mab2Buch

	''' <summary>
	''' Takes the text from the first "902 11." marker up to the next "&lt;/text" and turns every
	''' further marker inside that span into "; ".
	''' </summary>
	Private Function FindeObwStichwort(ByVal sMAB As String) As String
		'---sucht auffinchn von obwaltenden Stichwörtern
		Dim sF As String = ""
		Dim iA, iE As Integer

		' The search starts at position 2. A hit before position 11 is treated the same as no hit
		' (0), and the function returns "".
		iA = InStr(2, sMAB, "902 11.", CompareMethod.Text)
		If iA < 11 Then FindeObwStichwort = "" : Exit Function
		' If "</text" is missing, iE is 0 here and -1 after the step below, so nothing is copied.
		iE = InStr(iA, sMAB, "</text", CompareMethod.Text)
		' InStr positions start at 1 but Substring indexes start at 0. iA+6 as an index therefore
		' points just past the seven-character marker, and iE-1 points just before "<". Example:
		' marker at 20 and "</text" at 40 give Substring(26, 13), which covers characters 27 to
		' 39.
		iA += 6 : iE -= 1
		If iE > iA Then sF += sMAB.Substring(iA, iE - iA)
		' Example: a span of "Krimi902 11.Wien" becomes "Krimi; Wien".
		sF = sF.Replace("902 11.", "; ")
		FindeObwStichwort = sF
	End Function

	''' <summary>
	''' MabText: sMAB holds one field per line, each line starting with a four-character tag.
	''' Returns the text after the tag up to the next line feed. Returns "" when the tag is missing,
	''' when the field is the last line with no trailing vbLf, or when it has no text. Tags match
	''' case-insensitively, and the first occurrence anywhere in sMAB is taken.
	''' </summary>
	Private Function MabText(ByRef sMAB As String, ByRef sM As String) As String
		'---sucht Abschnitt In MAB und liefert Text des Abschnitts
		'  sMAB - Textm as. einzelnen Feldern (ZK-Aleph-Exportformat)
		'  sM  -  gesuchter Abschnitt (bis 4 Z)
		'  liefert zurück:  Text im Abschnitt sofern gefunden
		Dim iSM, iApos As Integer
		Dim sNL As String

		' This value is returned on every path that does not reach the Mid call below.
		MabText = ""
		' sM is ByRef, so a three-character tag like "100" is padded to "100 " in the caller's
		' variable too.
		If sM.Length < 4 Then sM = sM & " "
		sNL = vbLf : iApos = 0
		' The search runs over vbLf & sMAB, so iSM is one past the tag's position in sMAB. The +3
		' below therefore skips exactly the four tag characters.
		iSM = InStr(1, sNL & sMAB, sM, CompareMethod.Text)
		If iSM > 0 Then
			' The line feed is searched in sMAB itself, starting at the tag's second character, so
			' the first hit is the one that ends this field.
			iApos = InStr(iSM, sMAB, sNL)
			' Example: sMAB = "001 x" & vbLf & "100 Muster" & vbLf. Here "100 " sits at 7 in sMAB,
			' so iSM = 8, iApos = 17, and Mid(sMAB, 11, 6) gives "Muster". If no vbLf follows the
			' tag, iApos is 0 and the length test fails.
			If (iSM > 1) And (iApos - iSM > 3) Then MabText = Mid(sMAB, iSM + 3, iApos - iSM - 3)
		End If
	End Function

	Private Sub TitelTrennen(ByVal sT As String)
		Dim iPD, iSL As Integer
		Dim Laen As Integer

		Laen = sT.Length
		iPD = InStr(2, sT, ":", CompareMethod.Text)
		iSL = InStr(2, sT, "/", CompareMethod.Text)

	End Sub   ' TitelTrennen

	Private Sub VerlagTrennen(ByVal sV As String)
		Dim Laen As Integer
		Dim iDP As Integer

		Laen = sV.Length - 2
		iDP = InStr(2, sV, ":", CompareMethod.Text) - 1
	End Sub  ' VerlagTrennen


	Private Sub cmdIsbn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIsbn.Click
		' Setzt einen bekannten ISBN-Eintrag in die ISBN-Textbox
		Static iAbfol As Integer = 0

		' The Static counter keeps its value across clicks on this form instance. It is increased
		' before the Select, so the first click shows set 1.
		iAbfol += 1
		Select Case iAbfol
			Case 0
				txtIsbn.Text = "9783453266247"
				lstAutor.Text = "Ludlum"
				txtTitel.Text = "Das Bourne Attentat"
			Case 1
				txtIsbn.Text = "3-547-71056-1"
				lstAutor.Text = "Peters"
				txtTitel.Text = "Der Herr des Sturmes"
			Case 2
				txtIsbn.Text = "3-257-06474-8"
				lstAutor.Text = "Leon Donna"
				txtTitel.Text = "Beweise dass es böse ist"
			Case 3
				txtIsbn.Text = "9783785725351"
				lstAutor.Text = "Camileri"
				txtTitel.Text = "Das Spiel des Poeten"
			Case 4
				txtIsbn.Text = "9783770775514"
				lstAutor.Text = "Eleni Zabini"
				txtTitel.Text = "Der Wolf und die sieben Geißlein"
			Case 5
				txtIsbn.Text = "9783407793331"
				lstAutor.Text = "Axel Scheffler + Julia Donaldson"
				txtTitel.Text = "Das Grüffelo Kind"
			Case 6
				txtIsbn.Text = "9783896031853"
				lstAutor.Text = "Ingeborg Meyer-Rey"
				txtTitel.Text = "Das Sonnenblumenfest"
			Case 7
				txtIsbn.Text = "9783480219032"
				lstAutor.Text = "Stephanie Ledu-Frattini"
				txtTitel.Text = "Das Eichhörnchen"
			Case 8
				txtIsbn.Text = "3772358748"
				lstAutor.Text = "Burkhart Kainka"
				txtTitel.Text = "Steuern und Regeln mit USB"
			Case 9
				txtIsbn.Text = "9782222222222"
				lstAutor.Text = "!falsche! ISBN-Nummer"
				txtTitel.Text = "!falsche! EAN-Nummer"
		End Select
		' After set 9 the counter is reset to -1, so the next click shows set 0 and the cycle then
		' continues with 1, 2 and so on.
		If (iAbfol > 8) Then iAbfol = -1
	End Sub

	Private Sub cmdBuch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuch.Click
		' Weist allen Feldern Daten zu
		Dim sBnr As String = txtBNr.Text.Trim

		' Every other field gets its label plus the trimmed txtBNr text. Example: BNr " 17 " gives
		' "Titel 17", "Autor-17" and "Ort17". The ISBN and the year are the same on every click.
		txtIsbn.Text = "9783453266247"
		lstSys.Text = "BI: Biografie"
		txtPlatz.Text = "Ort" & sBnr
		txtWabu.Text = "WB" & sBnr
		txtTitel.Text = "Titel " & sBnr
		txtTitel2.Text = "U-Titel " & sBnr
		txtReihe.Text = "Reihe " & sBnr
		txtBand.Text = "Band " & sBnr
		txtUReihe.Text = "U-Reihe " & sBnr
		lstAutor.Text = "Autor-" & sBnr
		lstAutor2.Text = "Autor2-" & sBnr
		lstAutor3.Text = "Autor3-" & sBnr
		txtPers1.Text = "Person1-" & sBnr
		txtPers2.Text = "Person2-" & sBnr
		txtPers3.Text = "Person3-" & sBnr
		txtUmfang.Text = "Umf:" & sBnr
		lstVerlag.Text = "Verl." & sBnr
		txtBeilag.Text = "Beil-" & sBnr
		txtAufl.Text = "Aufl." & sBnr
		txtEJahr.Text = "2021"
		txtBem.Text = "Bem-" & sBnr
		txtSchlW.Text = "Stw-" & sBnr
		txtAnot.Text = "Anot-" & sBnr
	End Sub

	'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' Finally makes the base Dispose run even if disposing the components throws.
		Try
			' Components are disposed only on an explicit Dispose call (disposing is True), not
			' during finalization.
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
End Class
