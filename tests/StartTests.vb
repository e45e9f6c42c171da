''' <summary>
''' Builds the main window the way application startup does: it creates the generated MyApplication
''' through reflection and calls its non-public OnCreateMainForm. It then checks the window's icon
''' size and client size, and that txtBNr sits inside frmNummer.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartCreatesTheMainWindowWithItsLayoutAndIcon()
        Dim tApp As Type = GetType(MibiKat.fMibiKat).Assembly.GetType("MibiKat.My.MyApplication")
        Dim oApp As Object = Activator.CreateInstance(tApp, True)
        tApp.GetMethod("OnCreateMainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oApp, Nothing)
        Dim f As MibiKat.fMibiKat = tApp.GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public).GetValue(oApp)
        Assert.Equal(New Size(16, 16), f.Icon.Size)
        Assert.Equal(New Size(840, 577), f.ClientSize)
        Assert.Same(f.frmNummer, f.txtBNr.Parent)
        f.Dispose()
    End Sub

End Class
