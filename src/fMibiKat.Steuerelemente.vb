' Declares the form's labels, group boxes, buttons and test text box as public WithEvents fields,
' so handlers can attach to them through Handles clauses and other code can reach them directly.
Partial Public Class fMibiKat
    Inherits System.Windows.Forms.Form

    Public WithEvents lbbTitel As Label
    Public WithEvents frmVerlag As GroupBox
    Public WithEvents cmdVLW As Button
    Public WithEvents lbbEJahr As Label
    Public WithEvents lbbAufl As Label
    Public WithEvents lbbVerlag As Label
    Public WithEvents lbbBeilag As Label
    Public WithEvents lbbAnzahl As Label
    Public WithEvents frmNummer As GroupBox
    Public WithEvents lbbZudat As Label
    Public WithEvents lbbMedArt As Label
    Public WithEvents lbbInfo1 As Label
    Public WithEvents cmdIsbn As Button
    Public WithEvents txtTest As TextBox
    Public WithEvents cmdBuch As Button
End Class
