Imports Mono.Data.Sqlite

''' <summary>A catalogue of a test's own, made from the shipped schema in a folder of its own: it
''' starts the window on it and answers the window's message boxes and file dialog.</summary>
Public Class Katalog
    Implements IDisposable

    Public Shared ReadOnly ProgrammOrdner As String = IO.Path.GetDirectoryName(GetType(MibiKat.fMibiKat).Assembly.Location)
    Public Shared ReadOnly KonfDatei As String = IO.Path.Combine(ProgrammOrdner, "Konf", "MibiKat.cfg")
    Public ReadOnly Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "MibiKat-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Datei As String = IO.Path.Combine(Ordner, "MikroBibN.accdb")
    Public Fenster As MibiKat.fMibiKat
    ''' <summary>Each message box as "caption: text".</summary>
    Public ReadOnly Meldungen As New List(Of String)
    ''' <summary>The answers to the next message boxes; OK where none is left.</summary>
    Public ReadOnly Antworten As New Queue(Of DialogResult)
    ''' <summary>The files to pick in the next file dialogs; Nothing cancels it.</summary>
    Public ReadOnly Auswahl As New Queue(Of String)
    Private WithEvents tmrBox As New Timer With {.Interval = 20}

    Public Sub New()
        IO.Directory.CreateDirectory(Ordner)
        Sql(IO.File.ReadAllText(IO.Path.Combine(ProgrammOrdner, "MikroBibN.sql")))
        tmrBox.Start()
    End Sub

    ''' <summary>Runs SQL on the catalogue directly; gives the first value of its result.</summary>
    Public Function Sql(ByVal sSql As String) As Object
        Using cn As New SqliteConnection("Data Source=" & Datei), cmd As New SqliteCommand(sSql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Points MibiKat.cfg at the catalogue, or at sDatenbank, adds the lines sKonf
    ''' and opens the window.</summary>
    Public Function Starten(Optional ByVal sDatenbank As String = Nothing, Optional ByVal sKonf As String = "") As MibiKat.fMibiKat
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(KonfDatei))
        IO.File.WriteAllText(KonfDatei, "Datenbank = " & If(sDatenbank, Datei) & vbCrLf & sKonf)
        Fenster = New MibiKat.fMibiKat
        Fenster.Show()
        Application.DoEvents()
        Return Fenster
    End Function

    Private Sub tmrBox_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrBox.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Select Case f.GetType().Name
                Case "MessageBoxForm"
                    Meldungen.Add(f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                    f.DialogResult = If(Antworten.Count > 0, Antworten.Dequeue(), DialogResult.OK)
                Case "DialogForm"
                    Dim fd As Object = f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                    Dim sFil As String = If(Auswahl.Count > 0, Auswahl.Dequeue(), Nothing)
                    If sFil Is Nothing Then
                        Feld(Of Button)(fd, "cancelButton").PerformClick()
                    Else
                        Feld(Of ComboBox)(fd, "fileNameComboBox").Text = sFil
                        Feld(Of Button)(fd, "openSaveButton").PerformClick()
                    End If
            End Select
        Next
    End Sub

    Private Shared Function Feld(Of T)(ByVal o As Object, ByVal sName As String) As T
        Return CType(GetType(FileDialog).GetField(sName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(o), T)
    End Function

    ''' <summary>Presses a key in a control, as the keyboard does.</summary>
    Public Shared Sub Taste(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Fenster IsNot Nothing AndAlso Not Fenster.IsDisposed Then Fenster.Dispose()
        tmrBox.Dispose()
        IO.Directory.Delete(Ordner, True)
    End Sub

End Class
