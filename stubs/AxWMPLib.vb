' Stand-in for AxWMPLib.AxWindowsMediaPlayer, the Windows Media Player ActiveX control, which
' can't be had here: a plain control that plays nothing.
Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private pOcxState As AxHost.State

        Public Property OcxState() As AxHost.State
            Get
                Return pOcxState
            End Get
            Set(ByVal value As AxHost.State)
                pOcxState = value
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
