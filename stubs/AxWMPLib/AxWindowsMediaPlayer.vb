' A plain stand-in for the Windows Media Player ActiveX control, which needs COM and can't be had
' here. It holds only the members NetRadio uses, shows the URL it is given and plays no sound.

Public Class AxWindowsMediaPlayer
    Inherits Label
    Implements ISupportInitialize

    ''' <summary>The stream the player is given; shown as the control's text.</summary>
    Public Property URL As String
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
        End Set
    End Property

    Public ReadOnly Property settings As New PlayerSettings()

    ''' <summary>Accepted from the form's designer and not used.</summary>
    Public Property OcxState As AxHost.State

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class PlayerSettings
    ''' <summary>The player's volume, 0 to 100; it starts at 50.</summary>
    Public Property volume As Integer = 50
End Class
