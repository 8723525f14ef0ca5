' Stand-in for the Windows Media Player control (WMPLib and AxWMPLib), which needs COM and is not
' here. It holds only the members ExploRadio calls: setting URL fetches the playlist and takes its
' #EXTINF title as currentMedia.name. It makes no sound.
Imports System.Net

Namespace WMPLib

    ' Numbered as the real control numbers them.
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPlaying = 3
        wmppsBuffering = 6
    End Enum

    Public Class IWMPMedia
        Public Property name As String = ""
    End Class

    Public Class IWMPSettings
        Public Property volume As Integer = 50
    End Class

    Public Class IWMPControls
        Friend Player As AxWMPLib.AxWindowsMediaPlayer
        Friend Started As DateTime

        ' Seconds since play began.
        Public ReadOnly Property currentPosition As Double
            Get
                If Player.playState <> WMPPlayState.wmppsPlaying Then Return 0
                Return (Now - Started).TotalSeconds
            End Get
        End Property

        Public Sub [stop]()
            Player.State = WMPPlayState.wmppsStopped
        End Sub
    End Class

End Namespace

Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Control

        Friend State As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined
        Private Address As String = ""
        Public ReadOnly Property currentMedia As New WMPLib.IWMPMedia
        Public ReadOnly Property settings As New WMPLib.IWMPSettings
        Public ReadOnly Property Ctlcontrols As New WMPLib.IWMPControls With {.Player = Me}

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return State
            End Get
        End Property

        Public Property URL As String
            Get
                Return Address
            End Get
            Set(value As String)
                Address = value
                Try
                    Dim title As String = ""
                    For Each l As String In New WebClient().DownloadString(value).Split(ChrW(10))
                        If l.StartsWith("#EXTINF:") Then title = l.Substring(l.IndexOf(",") + 1).Trim()
                    Next
                    currentMedia.name = title
                    Ctlcontrols.Started = Now
                    State = WMPLib.WMPPlayState.wmppsPlaying
                Catch ex As Exception
                    State = WMPLib.WMPPlayState.wmppsStopped
                End Try
            End Set
        End Property

    End Class

End Namespace
