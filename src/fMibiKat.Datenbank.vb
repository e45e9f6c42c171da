' Part of the fMibiKat form that handles configuration, finding and opening the Access database,
' and entering a new medium record, plus the field colouring and Enter-key navigation for the
' medium entry fields. KonfigurationsPfadOk stores the config file path in sCfgFil, which
' GetConfigFile and MakeConfigFile then read and write. GetConfigFile fills sDbFil, sSrcH and
' sSrcB. GetDbFile settles on a database file and calls DbVerbindung to pick the provider in
' sDbTyp, and DbOk needs both values to open the shared connection cnDB. All list-filling,
' duplicate-check, number-lookup and insert queries run over that open cnDB, and the list entries
' they build ("SYS: SYSBEM", "Verlag; Ort") are the formats that MediumNeuAnlegen and Verlag later
' split apart again.
Option Explicit On

Imports System.Data.OleDb

Partial Public Class fMibiKat
    Inherits Form


    ''' <summary>Setzt die Medienfelder auf Normalfarbe zurück
    ''' </summary>
    Private Sub MedienFelderNormalFarbe()
        ' The medium number field gets its own colour cGELBD, while every other field listed here
        ' goes back to cMED. lstMedArt is not reset here; its own Leave handler restores it.
        txtBNr.BackColor = cGELBD
        txtZudat.BackColor = cMED
        txtIsbn.BackColor = cMED
        lstSys.BackColor = cMED
        txtPlatz.BackColor = cMED
        txtWabu.BackColor = cMED

        txtTitel.BackColor = cMED
        txtTitel2.BackColor = cMED
        txtReihe.BackColor = cMED
        txtBand.BackColor = cMED
        txtUReihe.BackColor = cMED
        lstAutor.BackColor = cMED
        lstAutor2.BackColor = cMED
        lstAutor3.BackColor = cMED
        txtPers1.BackColor = cMED
        txtPers2.BackColor = cMED
        txtPers3.BackColor = cMED
        txtVerf.BackColor = cMED
        txtUmfang.BackColor = cMED
        lstVerlag.BackColor = cMED
        txtBeilag.BackColor = cMED
        txtAufl.BackColor = cMED
        txtEJahr.BackColor = cMED
        txtBem.BackColor = cMED
        txtSchlW.BackColor = cMED
        txtAnot.BackColor = cMED
    End Sub


    ''' <summary>Füllt die Listen 
    ''' lstMedArt (Medienart), lstAutor (Autor), lstAutor2 (Autor2), lstAutor3 (Autor3)
    ''' </summary>
    Private Sub ListenFuellen()
        Dim dr As OleDbDataReader
        Dim sSql As String
        Dim sText As String

        ' Media types come straight from tMedArt with no ORDER BY, so they appear in the order the
        ' database returns them.
        lstMedArt.Items.Clear()
        sSql = "SELECT MART FROM tMedArt;"

        ' The Using block disposes the command, but the reader has to be closed explicitly,
        ' because the same variable dr is reused for the author query below.
        Using oleCmd As New OleDbCommand(sSql, cnDB)
            dr = oleCmd.ExecuteReader

            If dr.HasRows Then
                While dr.Read
                    lstMedArt.Items.Add(dr("MART").ToString)
                End While
            End If
            dr.Close()
        End Using

        'Ausgabelisten initialisieren bzw. leeren
        lstAutor.BeginUpdate()
        ' Suspending painting on all three author lists avoids a redraw per added item while the
        ' loop fills them.
        lstAutor2.BeginUpdate()
        lstAutor3.BeginUpdate()
        lstAutor.Items.Clear()
        lstAutor2.Items.Clear()
        lstAutor3.Items.Clear()

        sSql = "SELECT AUTOR FROM tAutor;"
        Dim oleCmd1 As New OleDbCommand(sSql, cnDB)

        Try
            dr = oleCmd1.ExecuteReader

            If dr.HasRows Then
                While dr.Read
                    ' Each author is added to all three lists, so the three pickers always hold
                    ' the same entries in the same order.
                    sText = dr("AUTOR").ToString
                    lstAutor.Items.Add(sText)
                    lstAutor2.Items.Add(sText)
                    lstAutor3.Items.Add(sText)
                End While
            End If
            dr.Close()
        Finally
            ' The Finally disposes the command even if the query throws. In that case the reader
            ' may stay open and EndUpdate below is not reached.
            If Not oleCmd1 Is Nothing Then oleCmd1.Dispose()
        End Try
        lstAutor.EndUpdate()
        lstAutor2.EndUpdate()
        lstAutor3.EndUpdate()
    End Sub


    ''' <summary>Füllt die Liste der Verlage
    ''' </summary>
    Private Sub VerlagsListeFuellen()
        Dim dr As OleDbDataReader
        Dim sSql As String

        lstVerlag.BeginUpdate()
        lstVerlag.Items.Clear()
        ' GROUP BY on both columns gives one entry per distinct publisher/place pair, sorted by
        ' publisher, so a publisher with two places appears twice. Rows with a null or empty
        ' publisher are left out.
        sSql = "SELECT VERLAG,VERLORT FROM(tBuch) " & _
               "WHERE((VERLAG Is Not Null) And (VERLAG <> """")) " & _
               "GROUP BY VERLAG,VERLORT ORDER BY VERLAG;"
        Using oleCmd As New OleDbCommand(sSql, cnDB)
            dr = oleCmd.ExecuteReader
            If dr.HasRows Then
                While dr.Read
                    ' The "Verlag; Ort" format is what the Verlag method splits back at the
                    ' semicolon when saving, so both places must change together.
                    lstVerlag.Items.Add(dr("VERLAG").ToString & "; " & _
                                        dr("VERLORT").ToString)
                End While
            End If
            dr.Close()
        End Using
        lstVerlag.EndUpdate()
    End Sub

    ''' <summary>Systematikliste bereitstellen
    ''' </summary>
    Private Sub SystematikListeFuellen()
        'Die Liste der Systematikeinträge für eine bestimmte Medienart
        'wird in die Systematikliste eingetragen

        Dim dr As OleDbDataReader
        Dim sSql, sX, sMedA As String

        'MedienArt ermitteln
        sMedA = Trim(lstMedArt.Text)

        lstSys.BeginUpdate()
        lstSys.Items.Clear()
        sX = " WHERE MART=?;"
        sSql = "SELECT SYS,SYSBEM,MART FROM tSys" & sX

        Using oleCmd As New OleDbCommand(sSql, cnDB)
            ' OLE DB binds parameters by position, so the single "?" in the WHERE clause takes
            ' this value.
            oleCmd.Parameters.AddWithValue("?", sMedA)
            dr = oleCmd.ExecuteReader
            If dr.HasRows Then
                While dr.Read
                    ' Entries are built as "SYS: SYSBEM". MediumNeuAnlegen cuts the text at the
                    ' first colon to store only the SYS code.
                    sX = dr("SYS").ToString & ": " & dr("SYSBEM").ToString
                    lstSys.Items.Add(sX)
                End While
            End If
            dr.Close()
        End Using
        lstSys.EndUpdate()
    End Sub

    ''' <summary>Namenselemente umkehren von "Nachname, Vorname" in "Vorname Nachname"
    ''' </summary>
    ''' <param name="sIn">Zeichenfolge als Eingang eines Namens in der Form "Nachname, Vorname"</param>
    ''' <returns>umgekehrte Namenszeichenfolge als "Vorname Nachname"</returns>
    Public Function Umdrehen(ByRef sIn As String) As String
        Dim iPos As Integer
        Dim sOut, sNam As String

        sOut = ""
        ' Empty or whitespace-only input returns an empty string.
        If Len(Trim(sIn)) < 1 Then Return sOut
        iPos = sIn.IndexOf(",")
        ' A comma at index 0 or 1, or no comma at all (-1), is not treated as a separator, and the
        ' first space is tried instead.
        If iPos < 2 Then iPos = sIn.IndexOf(" ")
        ' With no usable comma or space, the input comes back unchanged.
        If iPos < 2 Then
            sOut = sIn
            Return sOut
        End If
        sNam = Trim(sIn.Substring(0, iPos))
        ' Example: "Müller, Hans" finds the comma at 6, so sNam is "Müller" and the result is
        ' "Hans Müller". "Hans Müller" has no comma, uses the space at 4, and becomes "Müller
        ' Hans".
        sOut = Trim(sIn.Substring(iPos + 1)) & " " & sNam
        Return sOut
    End Function


    ''' <summary>Proof of Correctness
    ''' </summary>
    ''' <returns>True: alles OK; False: unzulässige Eingabe</returns>
    Private Function EingabenOK() As Boolean
        ' All messages are collected here and shown together in one box at the end, instead of
        ' stopping at the first error.
        Dim sMsg As New System.Text.StringBuilder("", 200)
        Dim bOK As Boolean = True
        Dim sX As String
        Dim iZ, iBnr As Integer

        'Test von Medium Feldern 
        sX = txtBNr.Text
        ' The first branch reports a failed positive-number check, and the second reports a value
        ' below 1. Only one of the two messages can appear.
        If Not PositiveZahl(txtBNr, iBnr) Then
            sMsg.Append("Die Mediennummer muss eine positive Zahl sein!")
            bOK = False
        ElseIf Val(sX) < 1 Then
            sMsg.Append("Die Mediennummer darf nicht 0 sein!")
            bOK = False
        End If

        If Len(Trim(lstMedArt.Text)) < 1 Then
            ' A line break is added before a message only when an earlier check has already
            ' failed, so the first message never starts with an empty line.
            If Not bOK Then sMsg.Append(vbNewLine)
            sMsg.Append("Die Medienart fehlt!")
            bOK = False
        End If

        If Len(Trim(lstSys.Text)) < 1 Then
            If Not bOK Then sMsg.Append(vbNewLine)
            sMsg.Append("Die Systematikbezeichnung fehlt!")
            bOK = False
        End If

        If Len(Trim(txtTitel.Text)) < 1 Then
            If Not bOK Then sMsg.Append(vbNewLine)
            sMsg.Append("Der Titel muss angegeben werden!")
            bOK = False
        End If

        'VERFASSER kann leer bleiben

        sX = Trim(txtZudat.Text)
        Try
            ' The date is parsed only to test it; CDate follows the current culture. Any
            ' exception, including an empty field, counts as an invalid purchase date.
            Dim dZudat As Date = CDate(txtZudat.Text)
        Catch ex As Exception
            If Not bOK Then sMsg.Append(vbNewLine)
            sMsg.Append("Das Ankaufsdatum muss ein gültiges Datum sein!")
            bOK = False
        End Try

        'Test Jahr
        sX = Trim(txtEJahr.Text)
        If sX <> "" Then
            Try
                ' Only parsability is checked, not a year range, so "1999" and "5" both pass,
                ' while "19a9" fails. An empty year is allowed and is stored as NULL on insert.
                iZ = Int32.Parse(sX)
            Catch ex As Exception
                If Not bOK Then sMsg.Append(vbNewLine)
                sMsg.Append("Das Erscheinungsjahr muss eine Zahl sein!")
                bOK = False
            End Try
        End If


        'Validierung ISBN / EAN Nummer
        Dim sIsbn As String
        Dim ix As Integer
        If Trim(txtIsbn.Text) <> "" Then
            ' The textbox is overwritten with the ISBNnr2 result even when the length check below
            ' then fails, so the user sees the result that was checked.
            sIsbn = ISBNnr2(txtIsbn.Text)
            txtIsbn.Text = sIsbn
            ix = sIsbn.Length
            ' After conversion, 9 to 13 characters are accepted, and anything shorter or longer is
            ' rejected.
            If ix < 9 Or ix > 13 Then
                If Not bOK Then sMsg.Append(vbNewLine)
                sMsg.Append("Die ISBN / EAN Nummer ist zu kurz oder zu lang!")
                bOK = False
            End If
        End If


        ' The closing line is added only on failure. A True result shows nothing.
        If Not bOK Then 'Falscheingaben liegen vor, also melden
            sMsg.Append(vbNewLine)
            sMsg.Append("Die Mediendaten werden nicht gespeichert")
            MsgBox(sMsg.ToString, MsgBoxStyle.Exclamation, "Fehlerhafte Mediendaten")
        End If
        Return bOK
    End Function


    ''' <summary>Duplikattest, um eine doppelte Medienaufnahme zu verhindern
    ''' </summary>
    ''' <param name="sTit">Such-String der Titelzeile</param>
    ''' <returns>True: doppelter Titel; False: Titel kommt nicht vor</returns>
    Private Function HatDuplikat(ByVal sTit As String) As Boolean
        Dim bStat As Boolean = False
        Dim sSql As String
        Dim iAnz As Integer

        ' The title must match exactly. A count above zero means at least one medium already has
        ' this title.
        sSql = "SELECT Count(BUCHNR) AS Anz FROM tBuch WHERE (TITEL=?);"
        Try
            Using oleCmd As New OleDbCommand(sSql, cnDB)
                ' A Nothing title is bound as an empty string, so the parameter always has a
                ' value.
                oleCmd.Parameters.AddWithValue("?", If(sTit, ""))
                iAnz = CInt(oleCmd.ExecuteScalar())
                If iAnz > 0 Then bStat = True
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in HatDuplikat()")
            ' On a query error the function reports a duplicate, so a failed check answers True
            ' rather than False.
            bStat = True
        End Try
        Return bStat
    End Function


    ''' <summary>Teilt einen sUebergabe-String in die Bestandteile Verlag und Verlagsort auf
    ''' </summary>
    ''' <param name="sVL">Verlag</param>
    ''' <param name="sVO">Verlagsort</param>
    ''' <remarks>Der Übergabestring besteht aus Verlag;Verlagsort, z.B. "Beltz;Weinheim"</remarks>
    Private Sub Verlag(ByRef sVL As String, ByRef sVO As String)
        'Teilausdrücke liefert parsen
        Dim strWork As String

        sVL = ""
        sVO = ""
        strWork = lstVerlag.Text.Trim
        ' InStr is 1-based. With "Beltz; Weinheim" the semicolon is at 6, Substring(0, 5) gives
        ' "Beltz", and Mid from 7 gives "Weinheim" after trimming.
        Dim iPos As Integer = InStr(1, strWork, ";",
                                   CompareMethod.Text)
        ' A semicolon at position 1 (empty publisher) or no semicolon at all puts the whole text
        ' into the publisher and leaves the place empty. A trailing "Beltz;" gives an empty place,
        ' because Mid past the end returns "".
        If iPos > 1 Then
            sVL = Trim(strWork.Substring(0, iPos - 1))
            sVO = Trim(Mid(strWork, iPos + 1, 255))
        Else
            sVL = Trim(strWork)
        End If
    End Sub


    ''' <summary>Erzeugt, falls nötig, Pfad zur Konfigurationsdatei 
    ''' </summary>
    Private Sub KonfigurationsPfadOk()
        Dim sPfad As String

        ' The config folder sits under the application directory. sCfgFil is set on every call,
        ' whether or not the folder already exists, and the config read and write methods depend
        ' on it.
        sPfad = My.Application.Info.DirectoryPath & "\" & CFGPF
        sCfgFil = sPfad & "\" & CFGFIL
        Try
            If Not System.IO.Directory.Exists(sPfad) Then
                My.Computer.FileSystem.CreateDirectory(sPfad)
            End If
        Catch ex As Exception
            MsgBox("Der Pfad auf die Konfigurationsdatei" &
                   vbNewLine & "kann nicht erzeugt werden!" &
                   vbNewLine & "Das Programm wird abgebrochen!",
                       MsgBoxStyle.Critical, "Nicht behebbarer Fehler!")
            End
        End Try
    End Sub


    ''' <summary>Baut die Konfigurationsdatei neu auf (Last resort)
    ''' </summary>
    Private Sub MakeConfigFile()
        Try
            ' StreamWriter with a path creates the file or overwrites an existing one, so the
            ' current sDbFil, sSrcH and sSrcB values replace all earlier content.
            Dim writer As New System.IO.StreamWriter(sCfgFil)
            ' Lines starting with "*" are skipped by GetConfigFile, so these banner lines are
            ' never read as settings.
            writer.WriteLine("*** Konfigurationsdatei zu MibiKat ***************")
            writer.WriteLine("*** Bitte diese Datei nicht aendern! *************")
            ' The keys "Datenbank", "InternetSuche" and "InternetMedium" must be spelled exactly
            ' as GetConfigFile compares them.
            writer.WriteLine("Datenbank = " & sDbFil)
            writer.WriteLine("InternetSuche = " & sSrcH)
            writer.WriteLine("InternetMedium = " & sSrcB)
            writer.WriteLine("*** Ende der Konfigurationsdatei *****************")
            writer.Close()
        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & "Die Datei kann nicht erzeugt werden!",
                   MsgBoxStyle.Exclamation, "Fehlerhafte Konfiguration")
        End Try
    End Sub

    ''' <summary>Prüft die Existenz und richtige Füllung der Konfigurationsdatei
    ''' </summary>
    Private Function GetConfigFile() As Boolean
        Dim bStat As Boolean = False
        Dim reader As System.IO.StreamReader
        Dim sZeile As String, sWert As String
        Dim iPos, ix As Integer
        Try
            reader = New System.IO.StreamReader(sCfgFil)
            ' ix counts only "Datenbank" lines. The file counts as valid only if at least one such
            ' line is found.
            ix = 0
            While Not reader.EndOfStream
                sZeile = reader.ReadLine
                'Zeilen ignorieren, die mit "*" beginnen
                If sZeile.StartsWith("*") Then
                    Continue While
                End If
                iPos = InStr(1, sZeile, "=", CompareMethod.Text)
                ' Lines without "=", or with "=" as their first character, are skipped silently.
                ' Example: "Datenbank = bib.accdb" has "=" at 11, so the key is "Datenbank" and
                ' the value is "bib.accdb".
                If iPos > 1 Then
                    Dim sKey As String = _
                               Trim(sZeile.Substring(0, iPos - 1))
                    ' Mid limits the value to 255 characters after the "=".
                    sWert = Trim(Mid(sZeile, iPos + 1, 255))
                    ' If a key appears more than once, the last value wins. A value stays unchanged
                    ' when its key is missing.
                    If sKey = "Datenbank" Then
                        sDbFil = sWert
                        ix += 1
                    ElseIf sKey = "InternetSuche" Then
                        sSrcH = sWert
                    ElseIf sKey = "InternetMedium" Then
                        sSrcB = sWert
                    End If
                End If
            End While
            reader.Close()
            If ix > 0 Then
                bStat = True
            Else
                ' When no database key is found, the caller gets False and the global values keep
                ' whatever they held before the read.
                MsgBox("Die Datei " & sCfgFil &
                       " ist ungültig." & vbNewLine &
                       "Es werden Standardwerte voreingestellt.",
                       MsgBoxStyle.Exclamation, "Fehlerhafte Konfiguration")
            End If
        Catch ex As Exception
            ' A missing or unreadable file lands here. The reader is not closed on this path.
            MsgBox(ex.Message & vbNewLine &
                       "Es werden Standardwerte voreingestellt.",
                   MsgBoxStyle.Exclamation, "Fehlerhafte Konfiguration")
        End Try
        Return bStat
    End Function


    ''' <summary>Sucht eine gültige MikroBibN Datenbank
    ''' </summary>
    Private Function GetDbFile() As Boolean
        Dim bStat As Boolean
        Dim fd As New OpenFileDialog
        Dim fFil As System.IO.FileInfo

        bStat = True
        ' If the configured file exists, the dialog is skipped entirely and only the provider is
        ' chosen. The connection itself is opened later by DbOk.
        If Not System.IO.File.Exists(sDbFil) Then
            'Datenbank (mdb / accdb) suchen, so lange suchen, bis 
            ' - der Anwender aufgibt oder 
            ' - eine gültige Datenbank gefunden wird.
            bStat = False
            Try
                Dim sFil, sName As String
                sFil = ""
                ' The loop repeats until a file with an accepted name is chosen. Only the two
                ' "Yes" answers leave it early, returning False.
                While sFil = ""
                    With fd
                        .Title = "Auswahl der MkroBibN Datenbank"
                        .InitialDirectory = My.Application.Info.DirectoryPath
                        .Filter = DBFLT
                        .CheckFileExists = True
                        .CheckPathExists = True
                        .ShowDialog()
                        ' A cancelled dialog leaves FileName empty, which triggers the
                        ' quit-or-retry question below.
                        sFil = .FileName
                    End With
                    If sFil = "" Then
                        If MsgBox("Wollen Sie das Programm beenden (ja)," &
                                  vbNewLine &
                              "oder weitersuchen ohne das Programm zu beenden (nein)?",
                              MsgBoxStyle.Question + MsgBoxStyle.YesNo +
                                  MsgBoxStyle.Critical, "Programm beenden?") =
                                      MsgBoxResult.Yes Then
                            Return bStat
                        Else
                            Continue While
                        End If
                    End If

                    fFil = My.Computer.FileSystem.GetFileInfo(sFil)
                    sName = fFil.Name

                    ' Only the file name is checked against DBNAMEn and DBNAMEa, not its contents.
                    ' The contents are verified later in DbOk.
                    If Not (sName = DBNAMEn Or
                            sName = DBNAMEa) Then
                        If MsgBox("Der Datenbankname ist keine" &
                                  " MikroBibN Datenbank!" &
                                  vbNewLine &
                                  "Wollen Sie das Programm beenden?",
                            MsgBoxStyle.Question + MsgBoxStyle.YesNo +
                                 MsgBoxStyle.Critical, "Programm beenden?") =
                                    MsgBoxResult.Yes Then
                            Return bStat
                        Else
                            ' Clearing sFil keeps the While condition true, so the dialog opens
                            ' again.
                            sFil = ""
                            Continue While
                        End If
                    End If
                    sDbFil = sFil
                    DbVerbindung()
                    ' sFil is now non-empty, so the While condition ends the loop after this pass.
                    bStat = True
                End While
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Datenbankfehler")
                bStat = False
            End Try
        Else
            DbVerbindung()
        End If
        Return bStat
    End Function


    ''' <summary>Erzeugt einen gültigen Provider String
    ''' </summary>
    Private Sub DbVerbindung()
        ' The extension must match ".accdb" or ".mdb" exactly. Anything else leaves "???" as the
        ' provider, which makes the later open in DbOk fail.
        Dim extension As String =
                IO.Path.GetExtension(sDbFil)
        If (extension = ".accdb") Then
            sDbTyp = DBTYPn
        ElseIf (extension = ".mdb") Then
            sDbTyp = DBTYPa
        Else
            sDbTyp = "???"
        End If
    End Sub


    ''' <summary>Stellt die Gültigkeit einer MikroBibN Datenbank sicher.
    ''' </summary>
    ''' <returns>False: Datenbank ist ungültig</returns>
    Private Function DbOk() As Boolean
        Dim bStat As Boolean = True
        Dim sSql, sBez As String

        ' Any earlier connection is closed first, because the connection string can only be
        ' changed on a closed connection.
        If Not IsDBNull(cnDB) Then
            cnDB.Close()
        End If

        ' The connection string uses sDbTyp and sDbFil, so DbVerbindung must have run for the
        ' current file before this.
        cnDB.ConnectionString =
                    "Provider=" & sDbTyp & "; Data Source=" & sDbFil & ";"
        Try
            cnDB.Open()

            'Ist eine existierende Verbindung auf die Datenbank vorhanden?
            sSql = "SELECT BIBBEZ FROM tCfg WHERE CFGIX=2;"
            Using oleCmd As New OleDbCommand(sSql, cnDB)
                ' The identity text in row CFGIX=2 of tCfg must equal DBBEZ. Otherwise the file is
                ' rejected even though it opened.
                sBez = CStr(oleCmd.ExecuteScalar)
            End Using
            If sBez <> DBBEZ Then
                MsgBox("Die Datenbank" & sDbFil &
                   vbNewLine & "ist keine gültige MikroBibN-Datenbank!" &
                   vbNewLine & "Das Programm wid beendet!",
                   MsgBoxStyle.Critical, "Fehler in MikroBibN.mdb")
                bStat = False
            End If
        Catch ex As Exception
            ' An open failure, for example an unknown provider or a missing tCfg table, is
            ' reported and gives False.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Verbindungsfehler")
            bStat = False
        End Try
        ' On success cnDB stays open, and every other query method in this class runs over it.
        Return bStat
    End Function

    ''' <summary>Nummern holen
    ''' </summary>
    ''' <param name="sBNr">Mediennummer als String</param>
    ''' <returns>DataView der Nummern bei Bedarf</returns>
    Private Function HoleNummern(ByVal sBNr As String) As DataView
        'Datenumsatzweg Datenbank-->Datenquelle-->Datenanwendung

        Dim sSql As String

        ' All medium numbers from the given one upward are returned in ascending order.
        sSql = "SELECT BUCHNR FROM tBuch WHERE BUCHNR >= ? ORDER BY BUCHNR;"

        'Verbindung zur Datenquelle herstellen
        Dim daDB As New OleDbDataAdapter(sSql, cnDB)
        ' Val reads the leading number of the text, so "12abc" gives 12 and an empty text gives 0,
        ' which returns all numbers.
        daDB.SelectCommand.Parameters.AddWithValue("?", Val(sBNr))


        'Virtuelle Tabelle einrichten/auszeigen/sortieren

        Dim tb As DataTable

        Try
            ' Adding fails if a table named "tNr" is already in dsDB. The catch then clears and
            ' removes the old table and adds a fresh one, so each call returns only the current
            ' query result.
            tb = dsDB.Tables.Add("tNr")
            daDB.Fill(tb)
        Catch ex As Exception
            dsDB.Tables("tNr").Clear() 'Bringt Access OLEDB-Treiber zum zittern
            dsDB.Tables.Remove("tNr")
            tb = dsDB.Tables.Add("tNr")
            daDB.Fill(tb)
        End Try

        ' The view wraps the table held in dsDB, so it stays valid until the next call replaces
        ' "tNr".
        Return New DataView(dsDB.Tables("tNr"))
    End Function


    ''' <summary>Datensatz anlegen
    ''' => tBuch als Verweisliste
    ''' </summary>
    Private Sub MediumNeuAnlegen()

        Dim sX, sVerlag, sVerlOrt As String
        Dim iKla As Integer
        Dim sSql As New Text.StringBuilder(1000)

        sVerlag = ""
        sVerlOrt = ""
        Me.Cursor = Cursors.WaitCursor
        sSql.Clear()
        sSql.Append("INSERT INTO tBuch (BUCHNR,SYS,PLATZ,")
        sSql.Append("AUTOR,AUTOR2,AUTOR3,VERF,PERS1,PERS2,PERS3,TITEL,TITEL2,")
        sSql.Append("[BAND],REIHE,UREIHE,UMFANG,ISBN,VERLAG,VERLORT,AUFL,")
        sSql.Append("EJAHR,BEILAG,ZUDAT,LNR,VERLDAT,ARDAT,ENTLA,ENTLJ,WABU,")
        sSql.Append("INVENT,BMARK,ANNOT,SCHLW,BBEM) ")
        sSql.Append("VALUES (")
        ' These 23 placeholders stand for BUCHNR through ZUDAT in the column list. OLE DB binds
        ' "?" by position, so the parameter Add calls below must follow exactly this column order.
        sSql.Append("?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,")

        'LNR = NULL, NULL, NULL, 0,0
        sSql.Append("NULL,NULL,NULL,0,0,")

        'WABU, INVENT, BMARK, ANNOT, SCHLW, BBEM
        sSql.Append("?,False,False,?,?,?);")
        '_______________________________________

        Try
            Using oleCmd As New OleDbCommand(sSql.ToString, cnDB)
                'BUCHNR
                oleCmd.Parameters.AddWithValue("?", CInt(Trim(txtBNr.Text)))

                'Medienart und SYSTEMATIK nnn:Bezeichnung
                sX = Trim(lstSys.Text)
                ' Only the SYS code before the first colon of the "SYS: SYSBEM" entry is stored,
                ' so "123: Romane" becomes "123". Text without a colon, or with a colon first, is
                ' stored in full.
                iKla = InStr(1, sX, ":", CompareMethod.Binary)
                If iKla > 1 Then
                    sX = sX.Substring(0, iKla - 1)
                End If
                oleCmd.Parameters.AddWithValue("?", sX)

                'PLATZ
                ParText(oleCmd, txtPlatz.Text)

                'Autor 1
                ParText(oleCmd, lstAutor.Text)

                'AUTOR 2
                ParText(oleCmd, lstAutor2.Text)

                'AUTOR 3
                ParText(oleCmd, lstAutor3.Text)

                'VERFASSER
                ParText(oleCmd, txtVerf.Text)

                'PERS1
                ParText(oleCmd, txtPers1.Text)

                'PERS2
                ParText(oleCmd, txtPers2.Text)

                'PERS3
                ParText(oleCmd, txtPers3.Text)

                'TITEL
                ParText(oleCmd, txtTitel.Text)

                'TITEL2
                ParText(oleCmd, txtTitel2.Text)

                'Band
                ParText(oleCmd, txtBand.Text)

                'REIHE
                ParText(oleCmd, txtReihe.Text)

                'URHEBER der Reihe
                ParText(oleCmd, txtUReihe.Text)

                'UMFANG des Mediums
                ParText(oleCmd, txtUmfang.Text)

                'ISBN NUMMER des Buches
                ParText(oleCmd, txtIsbn.Text)

                'VERLAG
                Verlag(sVerlag, sVerlOrt)
                ' Publisher and place come from splitting the selected "Verlag; Ort" text, and
                ' they fill the VERLAG and VERLORT positions in that order.
                ParText(oleCmd, sVerlag)
                ParText(oleCmd, sVerlOrt)

                'AUFLAGE
                ParText(oleCmd, txtAufl.Text)

                'EJAHR Erscheinungsjahr
                sX = Trim(txtEJahr.Text)
                If sX <> "" Then
                    ' Int32.Parse throws on invalid text, which aborts the whole insert through
                    ' the Catch. An empty year is stored as NULL.
                    oleCmd.Parameters.AddWithValue("?", Int32.Parse(sX))
                Else
                    oleCmd.Parameters.AddWithValue("?", DBNull.Value)
                End If

                'BEILAG (Beigabe)
                ParText(oleCmd, txtBeilag.Text)

                'ZUDAT wird als nicht null angenommen
                oleCmd.Parameters.Add("?", OleDbType.Date).Value = CDate(txtZudat.Text)

                'WABU
                ParText(oleCmd, txtWabu.Text)

                'ANNOT
                ParText(oleCmd, txtAnot.Text)

                'SCHLW
                ParText(oleCmd, txtSchlW.Text)

                'BBEM
                ParText(oleCmd, txtBem.Text)

                ' The single INSERT runs only after all 27 parameters have been bound without an
                ' exception.
                oleCmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern")
        Finally
            ' The wait cursor set at the start is reset here whether the insert succeeded or
            ' failed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>Hängt einen Text als Parameter an ein Kommando an (leer: NULL)
    ''' </summary>
    Private Shared Sub ParText(ByVal oleCmd As OleDbCommand, ByVal sT As String)
        ' Whitespace-only text counts as empty, so "  " is stored as NULL rather than as blanks.
        sT = Trim(sT)
        If sT <> "" Then
            oleCmd.Parameters.AddWithValue("?", sT)
        Else
            oleCmd.Parameters.AddWithValue("?", DBNull.Value)
        End If
    End Sub


    ''' <summary>Fügt einen Text in Anführungszeichen in einen StringBuilder ein
    ''' </summary>
    ''' <param name="sT">Quelle</param>
    ''' <param name="sQ">Erweiterung</param>
    Public Shared Sub SqlText(ByVal sT As String,
                       ByRef sQ As Text.StringBuilder)
        sT = Trim(sT)
        If sT <> "" Then
            sQ.Append("""")
            ' Embedded double quotes are doubled inside the quoted literal, so Ab"c becomes
            ' "Ab""c". Empty text appends NULL instead of "".
            sQ.Append(sT.Replace("""", """"""))
            sQ.Append("""")
        Else
            sQ.Append("NULL")
        End If
    End Sub


    ''' <summary>Fügt eine Zahl in eine String Builder-Command
    ''' </summary>
    ''' <param name="sT">Zahl</param>
    ''' <param name="sQ">String Builder Command</param>
    Public Shared Sub SqlZahl(ByVal sT As String, ByRef sQ As Text.StringBuilder)
        sT = Trim(sT)
        If sT <> "" Then
            ' The trimmed text is appended unchanged, without any numeric check.
            sQ.Append(sT)
        Else
            sQ.Append("NULL")
        End If
    End Sub


    ''' <summary>Fügt ein Datum in eine String Builder-Command ein
    ''' </summary>
    ''' <param name="sT">Datum als String</param>
    ''' <param name="sQ">String Builder Command</param>
    Public Shared Sub SqlNullDatum(ByVal sT As String, ByRef sQ As Text.StringBuilder)
        sT = Trim(sT)
        ' Only a trimmed text longer than 5 characters is converted with CDate and formatted by
        ' DbDatum. Shorter text, including empty, becomes NULL.
        If sT.Length > 5 Then
            sQ.Append(DbDatum(CDate(sT)))
        Else
            sQ.Append("NULL")
        End If
    End Sub


    ' Beginn von Stuff für das tMedien-Form
    Private Sub lstMedArt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstMedArt.SelectedIndexChanged
        ' A new media type changes which classification entries are valid, so lstSys is reloaded
        ' before the fields are enabled.
        bKey = True
        SystematikListeFuellen()
        MedienFelderAktivieren()
    End Sub
    Private Sub lstMedArt_KeyDown(sender As Object, e As KeyEventArgs) Handles lstMedArt.KeyDown
        ' Enter moves focus to the ISBN field. bKey is set on every key, not only on Enter.
        If e.KeyCode = Keys.Enter Then txtIsbn.Select()
        bKey = True
    End Sub
    Private Sub lstMedArt_Enter(sender As Object, e As EventArgs) Handles lstMedArt.Enter
        ' While a field has focus it shows cMEDA, and its Leave handler restores cMED. The same
        ' pair of handlers is repeated for each field below.
        lstMedArt.BackColor = cMEDA
    End Sub
    Private Sub lstMedArt_Leave(sender As Object, e As EventArgs) Handles lstMedArt.Leave
        lstMedArt.BackColor = cMED
    End Sub
    Private Sub txtZudat_KeyDown(sender As Object, e As KeyEventArgs) Handles txtZudat.KeyDown
        ' Enter jumps from the purchase date to the ISBN field as well, so both fields share the
        ' same next stop.
        If e.KeyCode = Keys.Enter Then txtIsbn.Select()
        bKey = True
    End Sub
    Private Sub txtZudat_Enter(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtZudat.Enter
        txtZudat.BackColor = cMEDA
    End Sub
    Private Sub txtZudat_Leave(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtZudat.Leave
        txtZudat.BackColor = cMED
    End Sub
    Private Sub txtIsbn_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIsbn.KeyDown
        ' The Enter chain continues as ISBN, then classification, shelf location, WABU, title,
        ' second title, series and volume.
        If e.KeyCode = Keys.Enter Then lstSys.Select()
        bKey = True
    End Sub
    Private Sub txtIsbn_Enter(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtIsbn.Enter
        txtIsbn.BackColor = cMEDA
    End Sub
    Private Sub txtIsbn_Leave(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtIsbn.Leave
        txtIsbn.BackColor = cMED
        If Trim(txtIsbn.Text) <> "" Then
            ' When the field is left, the ISBN is replaced by its ISBNnr2 form, the same
            ' conversion EingabenOK applies before checking the length.
            txtIsbn.Text = ISBNnr2(txtIsbn.Text)
        End If
    End Sub
    Private Sub lstSys_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSys.SelectedIndexChanged
        ' Choosing a classification entry sets the same flag as typing in a field.
        bKey = True
    End Sub
    Private Sub lstSys_KeyDown(sender As Object, e As KeyEventArgs) Handles lstSys.KeyDown
        If e.KeyCode = Keys.Enter Then txtPlatz.Select()
        bKey = True
    End Sub
    Private Sub lstSys_Enter(sender As Object, e As EventArgs) Handles lstSys.Enter
        lstSys.BackColor = cMEDA
    End Sub
    Private Sub lstSys_Leave(sender As Object, e As EventArgs) Handles lstSys.Leave
        lstSys.BackColor = cMED
    End Sub
    Private Sub txtPlatz_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPlatz.KeyDown
        ' Enter moves focus from the shelf location to the WABU field.
        If e.KeyCode = Keys.Enter Then txtWabu.Select()
        bKey = True
    End Sub
    Private Sub txtPlatz_Enter(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtPlatz.Enter
        txtPlatz.BackColor = cMEDA
    End Sub
    Private Sub txtPlatz_Leave(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtPlatz.Leave
        txtPlatz.BackColor = cMED
    End Sub
    Private Sub txtWabu_KeyDown(sender As Object, e As KeyEventArgs) Handles txtWabu.KeyDown
        ' Enter moves focus from the WABU field to the title.
        If e.KeyCode = Keys.Enter Then txtTitel.Select()
        bKey = True
    End Sub
    Private Sub txtWabu_Enter(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtWabu.Enter
        txtWabu.BackColor = cMEDA
    End Sub
    Private Sub txtWabu_Leave(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtWabu.Leave
        txtWabu.BackColor = cMED
    End Sub
    Private Sub txtTitel_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTitel.KeyDown
        ' Enter moves focus from the title to the second title.
        If e.KeyCode = Keys.Enter Then txtTitel2.Select()
        bKey = True
    End Sub
    Private Sub txtTitel_Enter(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtTitel.Enter
        txtTitel.BackColor = cMEDA
    End Sub
    Private Sub txtTitel_Leave(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtTitel.Leave
        txtTitel.BackColor = cMED
    End Sub
    Private Sub txtTitel2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTitel2.KeyDown
        ' Enter moves focus from the second title to the series.
        If e.KeyCode = Keys.Enter Then txtReihe.Select()
        bKey = True
    End Sub
    Private Sub txtTitel2_Enter(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtTitel2.Enter
        txtTitel2.BackColor = cMEDA
    End Sub
    Private Sub txtTitel2_Leave(ByVal eventSender As System.Object,
                                   ByVal eventArgs As System.EventArgs) Handles txtTitel2.Leave
        txtTitel2.BackColor = cMED
    End Sub
    Private Sub txtReihe_KeyDown(sender As Object, e As KeyEventArgs) Handles txtReihe.KeyDown
        ' Enter moves focus from the series to the volume field.
        If e.KeyCode = Keys.Enter Then txtBand.Select()
        bKey = True
    End Sub

End Class
