Partial Class Smp
    Inherits System.Windows.Forms.Form

    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Button_ExtOut3 As System.Windows.Forms.Button
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Button_ExtOut1 As System.Windows.Forms.Button
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Button_ExtOut2 As System.Windows.Forms.Button
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Button_ExtOut0 As System.Windows.Forms.Button
    Public WithEvents Button_CloseExtIO As System.Windows.Forms.Button
    Public WithEvents Button_OpenExtIO As System.Windows.Forms.Button
    Public WithEvents Button_ReadSlaveIn0 As System.Windows.Forms.Button
    Public WithEvents Label_Message_SlaveIO As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Button_SlaveOut3 As System.Windows.Forms.Button
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Button_SlaveOut1 As System.Windows.Forms.Button
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents Button_SlaveOut2 As System.Windows.Forms.Button
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Button_SlaveOut0 As System.Windows.Forms.Button
    Public WithEvents Button_CloseSlaveIO As System.Windows.Forms.Button
    Public WithEvents Button_OpenSlaveIO As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
