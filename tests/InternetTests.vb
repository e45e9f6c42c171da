''' <summary>The ISBN look-up ("Internet"), through the stand-in catalogue server, and its rules.</summary>
Public Class InternetTests

    ''' <summary>
    ''' Gives the two config lines that point the look-up at a local server on sPort; each URL ends
    ''' at its query's "=", and each line ends in CRLF so both can follow the Datenbank line that
    ''' Starten writes.
    ''' </summary>
    Private Shared Function Adressen(ByVal sPort As String) As String
        Return "InternetSuche = http://127.0.0.1:" & sPort & "/opac.html?action=search&isbn=" & vbCrLf &
               "InternetMedium = http://127.0.0.1:" & sPort & "/ajax.php?action=mab2&medid=" & vbCrLf
    End Function

    ''' <summary>Runs the stand-in catalogue server on sPort while aufruf runs.</summary>
    Private Shared Sub MitServer(ByVal sPort As String, ByVal aufruf As Action)
        Dim psi As New ProcessStartInfo("mono", "Katalog.exe " & sPort) With {
            .WorkingDirectory = Katalog.ProgrammOrdner, .UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            Try
                ' Blocks until the server prints its first line, so aufruf sends no request before
                ' then.
                p.StandardOutput.ReadLine()
                aufruf()
            Finally
                ' Kill sits in Finally so the server stops even when aufruf throws.
                p.Kill()
            End Try
        End Using
    End Sub

    Private Shared Function Rufe(ByVal f As MibiKat.fMibiKat, ByVal sName As String, ByVal ParamArray aArg As Object()) As String
        ' Calls the window's non-public instance method sName with aArg and returns its result
        ' through CStr; a wrong name makes GetMethod give Nothing, and the call fails.
        Return CStr(GetType(MibiKat.fMibiKat).GetMethod(sName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, aArg))
    End Function

    <Fact>
    Public Sub IsbnLookUpFillsTheFieldsFromTheCatalogue()
        Using k As New Katalog
            Dim f = k.Starten(sKonf:=Adressen("8092"))
            MitServer("8092", Sub()
                                  ' The ISBN is typed with a space; the look-up leaves only the 13
                                  ' digits, as checked below.
                                  f.txtIsbn.Text = "978 3770775514"
                                  f.cmdINet.PerformClick()
                              End Sub)
            Assert.Empty(k.Meldungen)
            ' The keywords come back joined by a newline and "; ".
            Assert.Equal({"Zabini, Eleni", "[Hrsg.]", "Größl, Anna", "[Ill.]", "Brand, Ida", "[Übers.]", "Der Wolf und die sieben Geißlein",
                          "Ein Märchen", "nacherzählt von Eleni Zabini", "Märchen für Kinder", "12", "2. Aufl.", "Ueberreuter; Wien", "2019",
                          "32 S. : Ill.", "Ab 4 Jahren", "1 CD", "Märchen" & vbLf & "; Wolf" & vbLf & "; Geiß"},
                         {f.lstAutor.Text, f.txtPers1.Text, f.lstAutor2.Text, f.txtPers2.Text, f.lstAutor3.Text, f.txtPers3.Text, f.txtTitel.Text,
                          f.txtTitel2.Text, f.txtVerf.Text, f.txtReihe.Text, f.txtBand.Text, f.txtAufl.Text, f.lstVerlag.Text, f.txtEJahr.Text,
                          f.txtUmfang.Text, f.txtBem.Text, f.txtBeilag.Text, f.txtSchlW.Text})
            Assert.Equal("9783770775514", f.txtIsbn.Text)
            ' Katalog's timer answers the next message box with No instead of OK; Single then
            ' proves that cmdRetM raised exactly one box.
            k.Antworten.Enqueue(DialogResult.No)
            f.cmdRetM.PerformClick()
            Assert.StartsWith("Offenene Mediendaten: ", k.Meldungen.Single())
        End Using
    End Sub

    <Fact>
    Public Sub IsbnLookUpReportsAMissingIsbnAMissHitAndAServerThatIsDown()
        Using k As New Katalog
            Dim f = k.Starten(sKonf:=Adressen("8093"))
            ' With txtIsbn empty, the look-up stops with a message before any request.
            f.cmdINet.PerformClick()
            Assert.StartsWith("Internetsuche: Es wurder keine EAN/ISBN Nummer angegeben!", k.Meldungen.Last())
            f.txtIsbn.Text = "9782222222222"
            ' No server listens on 8093 yet, so the request fails with a connection error.
            f.cmdINet.PerformClick()
            Assert.StartsWith("Fehler in HoleWebText(): Verbindungsfehler zur Webseite biblio.at!", k.Meldungen.Last())
            ' Now the server answers, but it has no entry for this ISBN.
            MitServer("8093", Sub() f.cmdINet.PerformClick())
            Assert.Equal("Internetsuche: Leider kein Treffer für diese ISBN!", k.Meldungen.Last())
            Assert.Equal(3, k.Meldungen.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MabTextTakesTheTextOfTheFirstFieldWithTheTag()
        Using f As New MibiKat.fMibiKat
            Dim sMab As String = "<text>" & vbLf & "100 Ludlum" & vbLf & "100bRobert" & vbLf & "331 X" & vbLf & "455 12" & vbLf & "335 Roman"
            Assert.Equal("Ludlum", Rufe(f, "MabText", sMab, "100"))
            Assert.Equal("Robert", Rufe(f, "MabText", sMab, "100B"))
            Assert.Equal("12", Rufe(f, "MabText", sMab, "455"))
            Assert.Equal("X", Rufe(f, "MabText", sMab, "331"))
            ' 335 is the last line and has no line end after it, so it gives an empty string,
            ' unlike 331 and 455.
            Assert.Equal("", Rufe(f, "MabText", sMab, "335"))
            Assert.Equal("", Rufe(f, "MabText", sMab, "104"))
            ' With two 100 lines, the first one wins.
            Assert.Equal("Ludlum", Rufe(f, "MabText", "100 Ludlum" & vbLf & "100 Clancy" & vbLf, "100"))
        End Using
    End Sub

    <Fact>
    Public Sub FindeObwStichwortJoinsTheKeywordsUpToTheEndOfTheText()
        Using f As New MibiKat.fMibiKat
            ' Each "902 11." line gives one keyword, and the closing </text> ends the last one;
            ' without it, as in the next case, the result is empty.
            Assert.Equal("Krimi" & vbLf & "; Schweden", Rufe(f, "FindeObwStichwort", "<text>" & vbLf & "331 X" & vbLf & "902 11.Krimi" & vbLf & "902 11.Schweden</text>"))
            Assert.Equal("", Rufe(f, "FindeObwStichwort", "<text>" & vbLf & "331 X" & vbLf & "902 11.Krimi"))
            Assert.Equal("", Rufe(f, "FindeObwStichwort", "<text>" & vbLf & "331 X</text>"))
        End Using
    End Sub

    <Fact>
    Public Sub HTML2UmlautDecodesTheListedEntitiesOnly()
        Using f As New MibiKat.fMibiKat
            ' &amp; is decoded before the other entities, so &amp;Auml; becomes Ä; &eacute;
            ' becomes e, the ¬ sign and &not; are dropped, and &euro; stays.
            Assert.Equal("Größe & Ä ü ß e ""x"" ... [a] (b) /?! <c> ;&euro;",
                         Rufe(f, "HTML2Umlaut", "Gr&ouml;&szlig;e¬ &amp; &amp;Auml; &uuml; &szlig; &eacute; &bdquo;x&quot; &hellip; &lsqb;a&rsqb; &lpar;b&rpar; &sol;&quest;&excl; &lt;c&gt; ;&not;&euro;"))
        End Using
    End Sub

End Class
