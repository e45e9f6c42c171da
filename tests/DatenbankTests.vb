''' <summary>The jobs of the window on a catalogue of the test's own.</summary>
Public Class DatenbankTests

    ''' <summary>
    ''' Inserts bare rows that hold only a number, system R and the title "Titel n", so the tests
    ''' can occupy chosen numbers.
    ''' </summary>
    Private Shared Sub BuchAnlegen(ByVal k As Katalog, ByVal ParamArray aNr As Integer())
        For Each i As Integer In aNr
            k.Sql("INSERT INTO tBuch (BUCHNR, SYS, TITEL) VALUES (" & i & ", 'R', 'Titel " & i & "');")
        Next
    End Sub

    ''' <summary>Chooses the number with "nächste freie Nummer", then as Ausfuellen.</summary>
    Private Shared Sub Erfassen(ByVal f As MibiKat.fMibiKat, ByVal sNr As String)
        f.txtBNr.Text = sNr
        ' The number finally used is the next free one from sNr, so with medium 1 taken,
        ' Erfassen(f, "1") ends on 2.
        f.cmdNext.PerformClick()
        Ausfuellen(f)
    End Sub

    ''' <summary>Chooses the media type and fills the other fields that a save needs.</summary>
    Private Shared Sub Ausfuellen(ByVal f As MibiKat.fMibiKat)
        ' Index 0 of the system list is "BI: Biografie" for books, which is why the saved rows
        ' expect SYS = BI.
        f.lstMedArt.SelectedIndex = 0
        f.lstSys.SelectedIndex = 0
        f.txtTitel.Text = "Das Bourne Attentat"
    End Sub

    <Fact>
    Public Sub StartFillsTheListsFromTheDatabase()
        Using k As New Katalog
            k.Sql("INSERT INTO tAutor (AUTOR) VALUES ('Müller, Hans'), ('Berger, Eva');")
            k.Sql("INSERT INTO tBuch (BUCHNR, SYS, TITEL, VERLAG, VERLORT) VALUES (1, 'R', 'A', 'Beltz', 'Weinheim'), (2, 'R', 'B', 'Beltz', 'Weinheim'), (3, 'R', 'C', 'Heyne', NULL);")
            Dim f = k.Starten()
            Assert.Empty(k.Meldungen)
            Assert.Equal({"Buch"}, f.lstMedArt.Items.Cast(Of String)())
            ' The test expects all three author lists to hold the tAutor rows in insertion order,
            ' not sorted.
            For Each lst In {f.lstAutor, f.lstAutor2, f.lstAutor3}
                Assert.Equal({"Müller, Hans", "Berger, Eva"}, lst.Items.Cast(Of String)())
            Next
            ' The two Beltz rows give one entry, and the missing place of Heyne leaves a trailing
            ' "; ".
            Assert.Equal({"Beltz; Weinheim", "Heyne; "}, f.lstVerlag.Items.Cast(Of String)())
            ' The media type stays locked until a medium number has been chosen.
            Assert.False(f.lstMedArt.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartMakesTheConfigurationAndRemembersTheDatabasePickedInTheDialog()
        Using k As New Katalog
            ' Deleting the configuration folder makes the start behave like a first run.
            IO.Directory.Delete(IO.Path.GetDirectoryName(Katalog.KonfDatei), True)
            Dim sAndere As String = IO.Path.Combine(k.Ordner, "Andere.accdb")
            IO.File.Copy(k.Datei, sAndere)
            ' Andere.accdb has the same content as the test catalogue, so only its name differs
            ' when it is refused. The second pick, k.Datei, is the one that is accepted.
            k.Auswahl.Enqueue(sAndere) : k.Auswahl.Enqueue(k.Datei)
            k.Antworten.Enqueue(DialogResult.OK) : k.Antworten.Enqueue(DialogResult.No)
            Dim f As New MibiKat.fMibiKat
            k.Fenster = f
            f.Show() : Application.DoEvents()
            Assert.Equal(2, k.Meldungen.Count)
            Assert.StartsWith("Fehlerhafte Konfiguration: ", k.Meldungen(0))
            Assert.StartsWith("Programm beenden?: Der Datenbankname ist keine MikroBibN Datenbank!", k.Meldungen(1))
            Assert.Equal({"Buch"}, f.lstMedArt.Items.Cast(Of String)())
            f.Close()
            ' After the window closes, the configuration names the accepted database, not the
            ' refused one.
            Assert.Contains("Datenbank = " & k.Datei, IO.File.ReadAllLines(Katalog.KonfDatei))
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseWithoutTheIdentificationIsRefusedAndTheWindowCloses()
        Using k As New Katalog
            ' Changing BIBBEZ in the CFGIX 2 row is enough to make the start refuse the database.
            k.Sql("UPDATE tCfg SET BIBBEZ = 'Andere' WHERE CFGIX = 2;")
            Dim f = k.Starten()
            ' The expected text has no blank between "Die Datenbank" and the path.
            Assert.StartsWith("Fehler in MikroBibN.mdb: Die Datenbank" & k.Datei, k.Meldungen(0))
            Assert.StartsWith("Fehler in der Datenbank: ", k.Meldungen(1))
            Assert.Equal(2, k.Meldungen.Count)
            Assert.False(f.Visible)
            Assert.Empty(f.lstMedArt.Items)
        End Using
    End Sub

    <Fact>
    Public Sub GivingUpTheChoiceOfADatabaseClosesTheWindowWithoutFurtherMessages()
        Using k As New Katalog
            ' Nothing stands for a cancelled file dialog, and the Yes answers the question about
            ' ending the program.
            k.Auswahl.Enqueue(Nothing)
            k.Antworten.Enqueue(DialogResult.Yes)
            Dim f = k.Starten(IO.Path.Combine(k.Ordner, "Fehlt", "MikroBibN.accdb"))
            Assert.StartsWith("Programm beenden?: Wollen Sie das Programm beenden (ja),", k.Meldungen.Single())
            Assert.False(f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub NewCatalogueTakesItsFirstMediumUnderNumber1()
        Using k As New Katalog
            Dim f = k.Starten()
            f.txtBNr.Text = "1"
            ' Moving the focus to another control lets txtBNr's leave checks run; DoEvents is
            ' needed so the focus events are processed.
            f.cmdINet.Select() : Application.DoEvents()
            Assert.True(f.lstMedArt.Enabled)
            Assert.Equal("", f.txtBeilag.Text)
            Ausfuellen(f)
            f.cmdSav.PerformClick()
            Assert.Empty(k.Meldungen)
            ' "1|1" means number 1 was stored and BEILAG is NULL, so the empty supplement field is
            ' not saved as an empty string.
            Assert.Equal("1|1", k.Sql("SELECT BUCHNR||'|'||(BEILAG IS NULL) FROM tBuch;"))
        End Using
    End Sub

    <Fact>
    Public Sub TypedNumberInUseIsRefusedWhenTheFieldIsLeft()
        Using k As New Katalog
            BuchAnlegen(k, 2, 5)
            Dim f = k.Starten()
            f.txtBNr.Text = "2"
            f.cmdINet.Select() : Application.DoEvents()
            Assert.Equal({"Unzulässige Mediennummer: Die Mediennummer wird schon verwendet!" & vbCrLf & "Bitte geben Sie eine andere Mediennummer ein."}, k.Meldungen)
            Assert.Same(f.txtBNr, f.ActiveControl)
            ' A refused number leaves the media type locked and the focus on the number field. The
            ' free number 3 is then kept exactly as typed.
            Assert.False(f.lstMedArt.Enabled)
            f.txtBNr.Text = "3"
            f.cmdINet.Select() : Application.DoEvents()
            Assert.Equal("3", f.txtBNr.Text)
            Assert.True(f.lstMedArt.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub NextFreeNumberSearchesUpwardFromTheTypedOne()
        Using k As New Katalog
            ' Starting from 5, the numbers 5, 6 and 7 are taken, so the search stops at 8. The gap
            ' at 4 is returned as it stands.
            BuchAnlegen(k, 3, 5, 6, 7, 9)
            Dim f = k.Starten()
            f.txtBNr.Text = "5"
            f.cmdNext.PerformClick()
            Assert.Equal("8", f.txtBNr.Text)
            Assert.True(f.lstMedArt.Enabled)
            f.txtBNr.Text = "4"
            f.cmdNext.PerformClick()
            Assert.Equal("4", f.txtBNr.Text)
            ' Text that is not a number gives 1 with this data.
            f.txtBNr.Text = "A123456789012"
            f.cmdNext.PerformClick()
            Assert.Equal("1", f.txtBNr.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NumberAtTheEndIsTheHighestPlusOne()
        Using k As New Katalog
            ' With rows 3 and 12, the end button gives 12 + 1 = 13, and the gaps below it stay
            ' unused.
            BuchAnlegen(k, 3, 12)
            Dim f = k.Starten()
            f.cmdLast.PerformClick()
            Assert.Equal("13", f.txtBNr.Text)
            Assert.True(f.lstMedArt.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MediaTypeFillsTheSystematikAndOpensTheFields()
        Using k As New Katalog
            k.Sql("INSERT INTO tMedArt (MART) VALUES ('CD'); INSERT INTO tSys (SYS, SYSBEM, MART) VALUES ('M', 'Musik', 'CD');")
            Dim f = k.Starten()
            f.cmdLast.PerformClick()
            ' Each media type lists only its own systems, with the book systems ordered by code.
            f.lstMedArt.SelectedItem = "CD"
            Assert.Equal({"M: Musik"}, f.lstSys.Items.Cast(Of String)())
            f.lstMedArt.SelectedItem = "Buch"
            Assert.Equal({"BI: Biografie", "R: Roman", "SB: Sachbuch"}, f.lstSys.Items.Cast(Of String)())
            Assert.True(f.txtTitel.Enabled)
            ' Choosing a type also fills the date field with today's date in dd.MM.yyyy form.
            Assert.Equal(Today.ToString("dd.MM.yyyy"), f.txtZudat.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWithFaultsShowsAllMessagesInOneBoxAndSavesNothing()
        Using k As New Katalog
            Dim f = k.Starten()
            ' 31 February is invalid, "20x1" is not a number and "3-16-1" is too short. Together
            ' with the missing number, type, system and title, these give seven faults in a fixed
            ' order in one box.
            f.txtZudat.Text = "31.02.2026"
            f.txtEJahr.Text = "20x1"
            f.txtIsbn.Text = "3-16-1"
            f.cmdSav.PerformClick()
            Assert.Equal({"Fehlerhafte Mediendaten: " & String.Join(vbNewLine,
                "Die Mediennummer muss eine positive Zahl sein!", "Die Medienart fehlt!", "Die Systematikbezeichnung fehlt!",
                "Der Titel muss angegeben werden!", "Das Ankaufsdatum muss ein gültiges Datum sein!",
                "Das Erscheinungsjahr muss eine Zahl sein!", "Die ISBN / EAN Nummer ist zu kurz oder zu lang!",
                "Die Mediendaten werden nicht gespeichert")}, k.Meldungen)
            ' Nothing is written when any check fails.
            Assert.Equal(0L, k.Sql("SELECT Count(*) FROM tBuch;"))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesOneRowAndClearsTheForm()
        Using k As New Katalog
            BuchAnlegen(k, 1)
            Dim f = k.Starten()
            Erfassen(f, "1")
            ' The dashes are stripped on saving, and "Heyne; München" is split into VERLAG and
            ' VERLORT.
            f.txtIsbn.Text = "978-3-453-26624-7"
            f.lstAutor.Text = "Ludlum, Robert"
            f.lstVerlag.Text = "Heyne; München"
            f.txtEJahr.Text = "2010"
            ' A blank-only location is stored as NULL, as is the empty second author.
            f.txtPlatz.Text = "  "
            f.cmdSav.PerformClick()
            Assert.Empty(k.Meldungen)
            ' typeof(EJAHR) = integer shows that the year is stored as a number, not as text.
            Assert.Equal("2|BI|Das Bourne Attentat|Ludlum, Robert|9783453266247|Heyne|München|2010|integer|" & Today.ToString("yyyy-MM-dd") & "|1|1",
                k.Sql("SELECT BUCHNR||'|'||SYS||'|'||TITEL||'|'||AUTOR||'|'||ISBN||'|'||VERLAG||'|'||VERLORT||'|'||EJAHR||'|'||typeof(EJAHR)||'|'||substr(ZUDAT,1,10)||'|'||(PLATZ IS NULL)||'|'||(AUTOR2 IS NULL) FROM tBuch WHERE BUCHNR = 2;"))
            ' A successful save clears the form and locks the fields again until the next number
            ' is chosen.
            Assert.Equal("", f.txtTitel.Text)
            Assert.Equal("", f.txtBNr.Text)
            Assert.False(f.txtTitel.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TheNextMediumTakesTheSameEntriesFromTheLists()
        Using k As New Katalog
            k.Sql("INSERT INTO tAutor (AUTOR) VALUES ('Müller, Hans');")
            k.Sql("INSERT INTO tBuch (BUCHNR, SYS, TITEL, VERLAG, VERLORT) VALUES (1, 'R', 'A', 'Beltz', 'Weinheim');")
            Dim f = k.Starten()
            ' The titles differ from one round to the next, so the duplicate-title question does
            ' not come up. After the first save, index 0 of the lists must still be the same
            ' author and publisher.
            For Each sTitel In {"B", "C"}
                f.cmdLast.PerformClick()
                Ausfuellen(f)
                f.txtTitel.Text = sTitel : f.lstAutor.SelectedIndex = 0 : f.lstVerlag.SelectedIndex = 0
                f.cmdSav.PerformClick()
            Next
            Assert.Empty(k.Meldungen)
            Assert.Equal("2|BI|Müller, Hans|Beltz|3|BI|Müller, Hans|Beltz",
                k.Sql("SELECT group_concat(BUCHNR||'|'||SYS||'|'||AUTOR||'|'||VERLAG, '|') FROM tBuch WHERE BUCHNR > 1;"))
        End Using
    End Sub

    <Fact>
    Public Sub TitleAlreadyInTheCatalogueAsksFirst()
        Using k As New Katalog
            k.Sql("INSERT INTO tBuch (BUCHNR, SYS, TITEL) VALUES (1, 'R', 'Das Bourne Attentat');")
            Dim f = k.Starten()
            ' Answering No to the duplicate question saves nothing, so only the original row
            ' remains.
            k.Antworten.Enqueue(DialogResult.No)
            Erfassen(f, "2")
            f.cmdSav.PerformClick()
            Assert.Equal("Möglicherweise ein Duplikat: Es gibt bereits ein Medium mit gleichem Titel!" & vbCrLf & "Wollen Sie dieses Medium trotzdem aufnehmen?", k.Meldungen.Single())
            Assert.Equal(1L, k.Sql("SELECT Count(*) FROM tBuch;"))
        End Using
    End Sub

    <Fact>
    Public Sub AfterASaveTheRecallButtonsBringBackAuthorsSeriesAndPublisher()
        Using k As New Katalog
            BuchAnlegen(k, 1)
            Dim f = k.Starten()
            Erfassen(f, "1")
            f.lstAutor.Text = "Müller, Hans" : f.lstAutor2.Text = "Berger, Eva" : f.lstAutor3.Text = "Huber"
            f.txtReihe.Text = "Krimis" : f.lstVerlag.Text = "Beltz; Weinheim"
            f.cmdSav.PerformClick()
            ' With 1 and 2 now taken, this round lands on 3. The recall buttons then bring back
            ' the values from the previous save.
            Erfassen(f, "1")
            For Each b In {f.cmdAW1, f.cmdAW2, f.cmdAW3, f.cmdWRhe, f.cmdVLW}
                b.PerformClick()
            Next
            Assert.Equal({"Müller, Hans", "Berger, Eva", "Huber", "Krimis", "Beltz; Weinheim"},
                         {f.lstAutor.Text, f.lstAutor2.Text, f.lstAutor3.Text, f.txtReihe.Text, f.lstVerlag.Text})
            f.lstAutor3.Text = ""
            ' Each "Last, First" author is turned into "First Last", the names are joined with ";
            ' ", and the emptied third author is left out.
            f.cmdVA.PerformClick()
            Assert.Equal("Hans Müller; Eva Berger", f.txtVerf.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EnterMovesAlongTheFieldsAndTheFocusedFieldIsHighlighted()
        Using k As New Katalog
            Dim f = k.Starten()
            f.cmdLast.PerformClick()
            f.lstMedArt.SelectedIndex = 0
            ' These are the two Enter chains, each ending on a button.
            For Each aKette As Control() In {
                    New Control() {f.lstMedArt, f.txtIsbn, f.lstSys, f.txtPlatz, f.txtWabu, f.txtTitel, f.txtTitel2, f.txtReihe,
                        f.txtBand, f.txtUReihe, f.lstAutor, f.lstAutor2, f.lstAutor3, f.txtPers1, f.txtPers2, f.txtPers3, f.cmdVA},
                    New Control() {f.txtVerf, f.txtUmfang, f.lstVerlag, f.txtBeilag, f.txtAufl, f.txtEJahr, f.txtBem, f.txtSchlW, f.txtAnot, f.cmdSav}}
                For i As Integer = 0 To aKette.Length - 2
                    aKette(i).Select()
                    Katalog.Taste(aKette(i), Keys.Enter)
                    Assert.Same(aKette(i + 1), f.ActiveControl)
                    ' The highlight check is skipped for the last step, whose target is the button
                    ' that ends the chain.
                    If i < aKette.Length - 2 Then Assert.Equal(Color.FromArgb(255, 255, 192), aKette(i + 1).BackColor)
                    Assert.Equal(Color.FromArgb(244, 244, 144), aKette(i).BackColor)
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub LeavingAsksWhenSomethingWasEnteredAndWritesTheConfiguration()
        Using k As New Katalog
            Dim f = k.Starten(sKonf:="InternetSuche = http://127.0.0.1:1/s" & vbCrLf & "InternetMedium = http://127.0.0.1:1/m" & vbCrLf)
            ' A key typed into the number field counts as unsaved input, so leaving the window
            ' asks first.
            Katalog.Taste(f.txtBNr, Keys.D1)
            k.Antworten.Enqueue(DialogResult.No)
            f.cmdRetM.PerformClick()
            Assert.StartsWith("Offenene Mediendaten: ", k.Meldungen.Single())
            Assert.True(f.Visible)
            ' Deleting the file shows that closing writes the configuration anew: after two
            ' skipped lines come the database and both internet addresses given at the start.
            IO.File.Delete(Katalog.KonfDatei)
            k.Antworten.Enqueue(DialogResult.Yes)
            f.cmdRetM.PerformClick()
            Assert.False(f.Visible)
            Assert.Equal({"Datenbank = " & k.Datei, "InternetSuche = http://127.0.0.1:1/s", "InternetMedium = http://127.0.0.1:1/m"},
                         IO.File.ReadAllLines(Katalog.KonfDatei).Skip(2).Take(3))
        End Using
    End Sub

End Class
