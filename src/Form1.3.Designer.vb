Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonVT As System.Windows.Forms.Button
    Friend WithEvents ButtonLF As System.Windows.Forms.Button
    Friend WithEvents ButtonHT As System.Windows.Forms.Button
    Friend WithEvents ButtonBS As System.Windows.Forms.Button
    Friend WithEvents ButtonBEL As System.Windows.Forms.Button
    Friend WithEvents ButtonACK As System.Windows.Forms.Button
    Friend WithEvents ButtonENQ As System.Windows.Forms.Button
    Friend WithEvents ButtonEOT As System.Windows.Forms.Button
    Friend WithEvents ButtonETX As System.Windows.Forms.Button
    Friend WithEvents ButtonSTX As System.Windows.Forms.Button
    Friend WithEvents ButtonSOH As System.Windows.Forms.Button
    Friend WithEvents ButtonNUL As System.Windows.Forms.Button
    Friend WithEvents GroupBoxSend As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxProgrammableCommands As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonU32 As System.Windows.Forms.Button
    Friend WithEvents ButtonU31 As System.Windows.Forms.Button
    Friend WithEvents ButtonU30 As System.Windows.Forms.Button
    Friend WithEvents ButtonU29 As System.Windows.Forms.Button
    Friend WithEvents ButtonU28 As System.Windows.Forms.Button
    Friend WithEvents ButtonU27 As System.Windows.Forms.Button
    Friend WithEvents ButtonU26 As System.Windows.Forms.Button
    Friend WithEvents ButtonU25 As System.Windows.Forms.Button
    Friend WithEvents ButtonU24 As System.Windows.Forms.Button
    Friend WithEvents ButtonU23 As System.Windows.Forms.Button
    Friend WithEvents ButtonU22 As System.Windows.Forms.Button
    Friend WithEvents ButtonU21 As System.Windows.Forms.Button
    Friend WithEvents ButtonU20 As System.Windows.Forms.Button
    Friend WithEvents ButtonU19 As System.Windows.Forms.Button
    Friend WithEvents ButtonU18 As System.Windows.Forms.Button
    Friend WithEvents ButtonU17 As System.Windows.Forms.Button
    Friend WithEvents ButtonU16 As System.Windows.Forms.Button
    Friend WithEvents ButtonU15 As System.Windows.Forms.Button
    Friend WithEvents ButtonU14 As System.Windows.Forms.Button
    Friend WithEvents ButtonU13 As System.Windows.Forms.Button
    Friend WithEvents ButtonU12 As System.Windows.Forms.Button
    Friend WithEvents ButtonU11 As System.Windows.Forms.Button
    Friend WithEvents ButtonU10 As System.Windows.Forms.Button
    Friend WithEvents ButtonU9 As System.Windows.Forms.Button
    Friend WithEvents ButtonU8 As System.Windows.Forms.Button
    Friend WithEvents ButtonU7 As System.Windows.Forms.Button
    Friend WithEvents ButtonU6 As System.Windows.Forms.Button
    Friend WithEvents ButtonU5 As System.Windows.Forms.Button
    Friend WithEvents ButtonU4 As System.Windows.Forms.Button
    Friend WithEvents ButtonU3 As System.Windows.Forms.Button
    Friend WithEvents ButtonU2 As System.Windows.Forms.Button
    Friend WithEvents ButtonU1 As System.Windows.Forms.Button
    Friend WithEvents ButtonUS As System.Windows.Forms.Button
    Friend WithEvents ButtonRS As System.Windows.Forms.Button
    Friend WithEvents ButtonGS As System.Windows.Forms.Button

End Class
