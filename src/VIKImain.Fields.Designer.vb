Partial Class VIKImain
    Inherits System.Windows.Forms.Form

    Public WithEvents Button19 As System.Windows.Forms.Button
    Public WithEvents RecoContext As SpeechLib.SpInProcRecoContext
End Class
