''' <summary>
''' Holds the version label, its date text and a freeware licence notice. The notice is one constant
''' made of lines joined with vbCrLf, so it shows as several lines wherever it is displayed.
''' </summary>
Module mMbnLizenz
    Public Const VERSION As String = "V 1.0.1"
    Public Const VDATUM As String = "22.3.2021"
    Public Const sLIZENZ As String = "Dieses Programm ist freie Software (Freeware)." & vbCrLf _
    & "Sie können es jederzeit auf beliebig vielen Computern nutzen." & vbCrLf _
    & "Die Veröffentlichung dieses Programms erfolgt in der Hoffnung, dass es Ihnen von Nutzen sein wird," & vbCrLf _
    & "aber OHNE IRGENDEINE GARANTIE." & vbCrLf _
    & "Sogar ohne die implizite Garantie der MARKTREIFE oder der " & vbCrLf _
    & "VERWENDBARKEIT FÜR EINEN BESTIMMTEN ZWECK." & vbCrLf _
    & "Der Quellcode ist geistiges Eigentum von" & vbCrLf _
    & "Dipl.Ing. Max Mustermann, 1010 Musterort, Österreich" & vbCrLf _
    & "Copyright (C)[2017] DI. Max Mustermann"
End Module
