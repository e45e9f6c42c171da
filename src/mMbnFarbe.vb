''' <summary>
''' Defines the program's colours as shared Color fields. First come base shades given by RGB. Then
''' come role colours that reuse those shades in sets of a plain value, an A value (commented as for
''' lookup combo boxes) and a B value. Last come four background shades with their own values. Other
''' code reads these fields instead of writing RGB numbers itself.
''' </summary>
Module mMbnFarbe

    Public cGRAUH As Color = Color.FromArgb(240, 240, 240)
    Public cGRAU As Color = Color.FromArgb(224, 224, 224)
    Public cGRAUD As Color = Color.FromArgb(192, 192, 192)
    Public cGRBLAU As Color = Color.FromArgb(196, 196, 212)

    Public cROT As Color = Color.FromArgb(255, 64, 64)
    Public cROSA As Color = Color.FromArgb(255, 192, 192)
    Public cROSAH As Color = Color.FromArgb(255, 208, 208)

    Public cGELB As Color = Color.FromArgb(244, 244, 144)
    Public cGELBH As Color = Color.FromArgb(255, 255, 192)
    Public cGELBD As Color = Color.FromArgb(255, 255, 0)
    Public cEIGELB As Color = Color.FromArgb(255, 212, 0)

    Public cGRUEN As Color = Color.FromArgb(0, 255, 0)
    Public cGRUENM As Color = Color.FromArgb(0, 224, 208)
    Public cGRUENH As Color = Color.FromArgb(207, 255, 207)
    Public cGRGRN As Color = Color.FromArgb(192, 208, 180)
    Public cSWGRN As Color = Color.FromArgb(0, 96, 0)

    Public cBLAU As Color = Color.FromArgb(168, 216, 255)
    Public cBLAUH As Color = Color.FromArgb(192, 232, 255)
    Public cBLAUD As Color = Color.FromArgb(176, 176, 255)
    Public cBLAUGR As Color = Color.FromArgb(232, 232, 244)

    ''' <summary>
    ''' Color is a structure, so each alias copies its base value once, when the module is set up.
    ''' Later changes to cGRGRN do not reach cVRL. Module initializers run in declaration order, so
    ''' these lines must stay below their base colours; otherwise they would copy an empty colour.
    ''' </summary>
    Public cVRL As Color = cGRGRN
    Public cVRLA As Color = cGRUENH     'Lookup-ComboBox
    Public cVRLB As Color = cGRUEN
    Public cBEN As Color = cBLAU

    Public cBENA As Color = cBLAUH      'Lookup-ComboBox
    Public cBENB As Color = cBLAUD
    Public cMED As Color = cGELB
    Public cMEDA As Color = cGELBH      'Lookup-ComboBox
    Public cMEDB As Color = cGELBD
    Public cSYS As Color = cBLAUGR
    Public cSYSA As Color = cBLAUGR     'Lookup-ComboBox
    Public cSYSB As Color = cGRBLAU

    Public cINFO As Color = cSWGRN


    ''' <summary>
    ''' These four shades are set directly by RGB and do not follow the palette above.
    ''' </summary>
    Public cHGTAB As Color = Color.FromArgb(220, 220, 229)
    Public cHGTXT As Color = Color.FromArgb(248, 248, 248)
    Public cHGLBL As Color = Color.FromArgb(222, 222, 244)
    Public cHGCMD As Color = Color.FromArgb(192, 192, 192)

End Module
