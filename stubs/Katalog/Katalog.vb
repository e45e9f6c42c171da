' Stand-in for the catalogue server that MibiKat's ISBN look-up ("Internet") asks. On 127.0.0.1 only,
' it serves the search page (?isbn=) and the MAB2 record (?medid=) of the media in Medien.mab beside it.
' Start: mono Katalog.exe [port]   (8091 by default)
Module Katalog

    Sub Main(ByVal args As String())
        Dim sPort As String = If(args.Length > 0, args(0), "8091")
        ' One record a block, the blocks parted by an empty line; field 001 is the id, 540 the ISBN.
        Dim aMedien As String()() = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Medien.mab")).
            Replace(vbCr, "").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries).
            Select(Function(sM) sM.Trim(ChrW(10)).Split(ChrW(10))).ToArray()
        Dim hl As New Net.HttpListener
        hl.Prefixes.Add("http://127.0.0.1:" & sPort & "/")
        hl.Start()
        Console.WriteLine("Katalog auf http://127.0.0.1:" & sPort & "/")
        Do
            Dim ctx As Net.HttpListenerContext = hl.GetContext()
            Dim sIsbn As String = ctx.Request.QueryString("isbn")
            Dim sId As String = ctx.Request.QueryString("medid")
            Dim sText As String
            If sIsbn IsNot Nothing Then
                ' The hit stands after the 6,000th character, where MibiKat starts to look.
                Dim aM As String() = aMedien.FirstOrDefault(Function(m) Nummer(Feld(m, "540 ")) = Nummer(sIsbn))
                sText = "<!DOCTYPE html><html><head><meta charset=""utf-8""><title>Suche</title></head><body>" & New String(" "c, 6000) &
                    If(aM Is Nothing, "<p>Kein Treffer</p>", "<div class=""treffer"" id=""medium-" & Feld(aM, "001 ") & """>" & Feld(aM, "331 ") & "</div>") &
                    "</body></html>"
            Else
                Dim aM As String() = aMedien.FirstOrDefault(Function(m) Feld(m, "001 ") = sId)
                sText = "<text>" & vbLf & If(aM Is Nothing, "", String.Join(vbLf, aM)) & "</text>"
            End If
            Dim aB As Byte() = Text.Encoding.UTF8.GetBytes(sText)
            ctx.Response.ContentType = "text/html; charset=utf-8"
            ctx.Response.OutputStream.Write(aB, 0, aB.Length)
            ctx.Response.Close()
        Loop
    End Sub

    Private Function Feld(ByVal aM As String(), ByVal sTag As String) As String
        Dim sZ As String = aM.FirstOrDefault(Function(z) z.StartsWith(sTag))
        Return If(sZ Is Nothing, "", sZ.Substring(4))
    End Function

    ''' <summary>The ISBN without dashes, dots and blanks, as MibiKat's ISBNnr2 gives it.</summary>
    Private Function Nummer(ByVal sIsbn As String) As String
        Return sIsbn.Replace("-", "").Replace(".", "").Replace(" ", "")
    End Function

End Module
