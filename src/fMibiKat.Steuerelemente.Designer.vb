Partial Class fMibiKat
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdRetM As System.Windows.Forms.Button
    Public WithEvents lbbAnot As System.Windows.Forms.Label
    Public WithEvents txtAnot As System.Windows.Forms.TextBox
    Public WithEvents lbbSchlW As System.Windows.Forms.Label
    Public WithEvents txtSchlW As System.Windows.Forms.TextBox
    Public WithEvents lbbBem As System.Windows.Forms.Label
    Public WithEvents txtBem As System.Windows.Forms.TextBox
    Public WithEvents cmdINet As System.Windows.Forms.Button
    Public WithEvents txtIsbn As System.Windows.Forms.TextBox
    Public WithEvents lstSys As System.Windows.Forms.ComboBox
    Public WithEvents lbbIsbn As System.Windows.Forms.Label
    Public WithEvents lbbSys As System.Windows.Forms.Label
    Public WithEvents txtWabu As System.Windows.Forms.TextBox
    Public WithEvents txtPlatz As System.Windows.Forms.TextBox
    Public WithEvents lbbWabu As System.Windows.Forms.Label
    Public WithEvents lbbPlatz As System.Windows.Forms.Label
    Public WithEvents frmTitel As System.Windows.Forms.GroupBox
    Public WithEvents cmdWRhe As System.Windows.Forms.Button
    Public WithEvents cmdAW2 As System.Windows.Forms.Button
    Public WithEvents cmdAW3 As System.Windows.Forms.Button
    Public WithEvents cmdAW1 As System.Windows.Forms.Button
    Public WithEvents cmdVA As System.Windows.Forms.Button
    Public WithEvents txtVerf As System.Windows.Forms.TextBox
    Public WithEvents txtPers3 As System.Windows.Forms.TextBox
    Public WithEvents txtPers2 As System.Windows.Forms.TextBox
    Public WithEvents txtPers1 As System.Windows.Forms.TextBox
    Public WithEvents lstAutor3 As System.Windows.Forms.ComboBox
    Public WithEvents lstAutor As System.Windows.Forms.ComboBox
    Public WithEvents lstAutor2 As System.Windows.Forms.ComboBox
    Public WithEvents txtReihe As System.Windows.Forms.TextBox
    Public WithEvents txtUReihe As System.Windows.Forms.TextBox
    Public WithEvents txtBand As System.Windows.Forms.TextBox
    Public WithEvents txtTitel2 As System.Windows.Forms.TextBox
    Public WithEvents txtTitel As System.Windows.Forms.TextBox
    Public WithEvents lbbVerfasser As System.Windows.Forms.Label
    Public WithEvents lbbPers As System.Windows.Forms.Label
    Public WithEvents lbbAutor3 As System.Windows.Forms.Label
    Public WithEvents lbbAutor As System.Windows.Forms.Label
    Public WithEvents lbbAutor2 As System.Windows.Forms.Label
    Public WithEvents lbbReihe As System.Windows.Forms.Label
    Public WithEvents lbbUReihe As System.Windows.Forms.Label
    Public WithEvents lbbBand As System.Windows.Forms.Label
    Public WithEvents lbbTitel2 As System.Windows.Forms.Label
End Class
