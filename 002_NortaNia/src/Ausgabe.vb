' Keeps a fixed palette of Color values as private fields, reachable from every part of this
' partial module but not from outside it.
Partial Module Ausgabe

    ''' <summary>
    ''' Full red, full green and slightly less blue give a very pale cream tone.
    ''' </summary>
    Private LightBlue As Color = Color.FromArgb(255, 254, 230)
    Private MMFehler As Color = Color.FromArgb(255, 0, 255)           ' magenta
    Private White As Color = Color.FromArgb(255, 255, 255)            ' white
    Private MediumVioletRed As Color = Color.FromArgb(199, 21, 133)   ' medium violet red
    Private DarkRed As Color = Color.FromArgb(139, 0, 0)              ' dark red
    Private FbES1 As Color = Color.FromArgb(255, 249, 145)
    ''' <summary>
    ''' Same RGB value as White and fws, so the three fields look identical unless one is
    ''' reassigned.
    ''' </summary>
    Private FbES2 As Color = Color.FromArgb(255, 255, 255)            ' white
    Private fws As Color = Color.FromArgb(255, 255, 255)              ' white
    Private frosa As Color = Color.FromArgb(255, 195, 195)            ' rose
    Private fgruen As Color = Color.FromArgb(184, 232, 211)           ' light green
    Private frot As Color = Color.FromArgb(250, 236, 236)
    Private warni As Color = Color.FromArgb(236, 248, 255)            ' light blue
    ''' <summary>
    ''' The three-argument FromArgb leaves alpha at 255, so every colour here is fully opaque.
    ''' </summary>
    Private AsgSchwarz As Color = Color.FromArgb(0, 0, 0)             ' black

End Module
