' Holds shared program state and helpers: database file settings with one shared OleDb connection
' and DataSet, ISBN search addresses, the current day, and routines that check or convert text-box
' input. Until SetGlobals runs, the path and address strings are Nothing and dHeute holds the
' default date. The number helpers switch between comma and point decimals. BarCode and ISBNnr2
' normalise identifiers typed or scanned into text boxes, and DbDatum turns dates into Access SQL
' literals.
Imports System.Data.OleDb
Module mMbnGlobal

    Public Const CFGFIL As String = "MibiKat.cfg"
    Public Const CFGPF As String = "Konf\"

    ' ******** DATENBANK   ********
    ' Standards   (Datei <Access >= 2000> , Type = Jet.OLEDB )
    Public Const DBTYPa = "Microsoft.Jet.OLEDB.4.0"
    ''' <summary>
    ''' The a-pair is the Jet provider with an .mdb file and the n-pair is the ACE provider with an
    ''' .accdb file. SetGlobals uses only DBNAMEn.
    ''' </summary>
    Public Const DBNAMEa = "MikroBibN.mdb"
    Public Const DBTYPn = "Microsoft.ACE.OLEDB.12.0"
    Public Const DBNAMEn = "MikroBibN.accdb"
    Public Const DBFLT = "MikroBib-Datenbank| *.mdb;*.accdb"
    Public Const DBBEZ = "++MikroBibNet++"
    ''' <summary>
    ''' This connection and DataSet are created when the module is first used and are shared by
    ''' every caller.
    ''' </summary>
    Public cnDB As New OleDbConnection
    Public dsDB As New DataSet

    ' Aktuelle Standards (Konfiguration CFGFIL)
    Public sCfgFil As String
    Public sDbFil As String
    Public sDbTyp As String
    ' Adressen der ISBN-Suche (Suchseite, Mediendatensatz)
    Public sSrcH As String
    ''' <summary>
    ''' Both addresses end in a query parameter, so the search value is appended directly to the
    ''' string.
    ''' </summary>
    Public sSrcB As String

    ''' <summary>
    ''' Set once by SetGlobals, so it keeps the start-up day even if the program runs past midnight.
    ''' </summary>
    Public dHeute As Date

    ''' <summary>
    ''' Fills the database path and both addresses. sCfgFil and sDbTyp are not set here.
    ''' </summary>
    Public Sub SetGlobals()

        sDbFil = My.Application.Info.DirectoryPath & "\" & "Data\" & DBNAMEn
        sSrcH = "http://www.biblio.at/literatur/rezensionen/opac.html?action=search&isbn="
        sSrcB = "https://www.biblio.at/rezonline/ajax.php?action=mab2&medid="

        dHeute = Today

    End Sub

    '***************************************************************************************
    Public Function Betrag(ByRef txtB As TextBox, ByRef fB As Double) As Boolean

        Dim sB As String, i As Integer

        sB = Trim(txtB.Text)
        i = sB.Length
        ' Accepts only 1 to 6 characters after trimming. Empty or longer input sets fB to 0 and
        ' returns False.
        If i < 1 Or i > 6 Then
            fB = 0 : Return False
        End If
        ' Points become commas before parsing with the current culture, so "12.50" and "12,50"
        ' both mean 12.5 where the comma is the decimal separator. A failed parse leaves fB at 0.
        Return Double.TryParse(sB.Replace(".", ","), fB)

    End Function

    '***************************************************************************************************************************
    Public Function PositiveZahl(ByRef txtZ As TextBox, ByRef nZ As Integer) As Boolean

        Dim bOK As Boolean
        bOK = Int32.TryParse(txtZ.Text, nZ)
        ' A failed parse already leaves nZ at 0, which passes this test, so that False comes from
        ' TryParse. Only negative numbers are reset here, and 0 counts as valid.
        If nZ < 0 Then
            nZ = 0 : bOK = False
        End If
        Return bOK

    End Function

    '***************************************************************************************
    Public Function DezimalPunkt(ByRef sZahl As String) As String

        Dim i As Integer

        If Len(sZahl) > 0 Then
            If InStrRev(sZahl, ",") = 0 Then
                Return sZahl
            End If
            i = InStrRev(sZahl, ".")
            ' Only the last point is removed, as a thousands separator, and then the last comma
            ' becomes the point: "1.234,5" gives "1234.5". Because sZahl is ByRef, the caller's
            ' variable changes as well.
            If i > 0 Then sZahl = Mid(sZahl, 1, i - 1) + Mid(sZahl, i + 1, 255)
            i = InStrRev(sZahl, ",")
            If i > 0 Then sZahl = Mid(sZahl, 1, i - 1) + "." + Mid(sZahl, i + 1, 255)
        End If
        Return sZahl

    End Function

    'TEXT-Box
    Public Function DezimalPunkt(ByRef txtZahl As TextBox) As String

        Dim sZahl As String, i As Integer

        ' Runs the same conversion on a copy of the text, so the TextBox keeps its content.
        sZahl = txtZahl.Text
        If Len(sZahl) > 0 Then
            If InStrRev(sZahl, ",") = 0 Then
                Return sZahl
            End If
            i = InStrRev(sZahl, ".")
            If i > 0 Then sZahl = Mid(sZahl, 1, i - 1) + Mid(sZahl, i + 1, 255)
            i = InStrRev(sZahl, ",")
            If i > 0 Then sZahl = Mid(sZahl, 1, i - 1) + "." + Mid(sZahl, i + 1, 255)
        End If
        Return sZahl

    End Function

    '***************************************************************************************
    Public Function DezimalKomma(ByRef sZahl As String) As String

        Dim i As Integer

        If Len(sZahl) > 0 Then
            i = InStrRev(sZahl, ".")
            ' Only the last point becomes a comma, so "3.75" gives "3,75". ByRef passes the change
            ' back to the caller.
            If i > 0 Then sZahl = Mid(sZahl, 1, i - 1) + "," + Mid(sZahl, i + 1, 255)
        End If
        Return sZahl

    End Function

    '***************************************************************************************
    Public Function BarCode(ByRef txtBC As TextBox, nLBc As Integer) As Integer

        Dim sBC As String, nBC As Integer, nL As Integer, iLen As Integer, sT As String

        ' Returns -1 when nLBc is neither 8 nor 13 or the length is out of range. It returns 0
        ' when the text does not parse, and otherwise the number.
        sBC = Trim(txtBC.Text) : BarCode = -1
        sT = "" : iLen = Len(sBC)
        If Not nLBc = 8 And Not nLBc = 13 Then Exit Function
        If nLBc = 8 Then
            If iLen < 1 Or iLen > nLBc Then Exit Function
        Else
            If iLen > 7 And Not iLen = 13 Then Exit Function
        End If
        ' A full-length code drops its last character. If the first digit is not 0, the last
        ' remaining digit says how many leading characters form the number: "20012345" gives
        ' "2001234", a count of 4, and so 2001. A leading 0 parses the whole rest: "00001234"
        ' gives 123.
        If iLen = nLBc Then
            sT = Left(sBC, iLen - 1)
            Int32.TryParse(Left(sT, 1), nL)
            If nL > 0 Then
                Int32.TryParse(Right(sT, 1), nL)
                Int32.TryParse(Left(sT, nL), nBC)
            Else
                Int32.TryParse(sT, nBC)
            End If
        Else
            Int32.TryParse(sBC, nBC)
        End If

        BarCode = nBC
        ' Writes the decoded number back, so the box shows it instead of the scanned code.
        If nBC > 0 Then txtBC.Text = nBC.ToString

    End Function

    'ISBN oder sISBN
    Public Function ISBNnr2(ByVal sISBN As String) As String

        Dim sNr As String, i As Integer, l As Integer, sT As String

        sNr = Trim(sISBN) : l = Len(sISBN)
        If sNr = "" Then Return ""

        sT = "" : For i = 1 To l
            Select Case Mid(sNr, i, 1)
                ' Drops hyphens, points and spaces and keeps every other character:
                ' "3-16-148410-X" gives "316148410X". Because l comes from the untrimmed text,
                ' extra passes read "" from Mid and add nothing.
                Case Is = "-" : Case Is = "." : Case Is = " "
                Case Else : sT &= Mid(sNr, i, 1)
            End Select
        Next i
        Return sT

    End Function

    '***************************************************************************************
    Public Function DbDatum(ByVal dDat As Date) As String

        Dim m As String, d As String, y As String

        d = dDat.Day.ToString : m = dDat.Month.ToString : y = dDat.Year.ToString
        ' Builds a Jet SQL date literal with the month first in every culture: day 5 of month 11
        ' gives "#11/5/", then the year and "#".
        Return "#" & m & "/" & d & "/" & y & "#"

    End Function

    Public Function DbDatum(ByVal sDat As String) As String

        ' CDate reads the string by the current culture and throws InvalidCastException if it is
        ' no date.
        Return DbDatum(CDate(sDat))

    End Function

End Module
