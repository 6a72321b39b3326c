' Stand-in for the Flash ActiveX control (AxShockwaveFlashObjects), a renderer that can't be had
' here: a plain control that shows the address of the movie it is given.
Namespace Global.AxShockwaveFlashObjects

    Public Class AxShockwaveFlash
        Inherits Label
        Implements ComponentModel.ISupportInitialize

        Public Property OcxState As AxHost.State

        Public Sub LoadMovie(layer As Integer, url As String)
            Text = url
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
