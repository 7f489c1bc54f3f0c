' Stand-in for the MCI multimedia control (AxMCI.AxMMControl), a sound device that needs COM.
' It records nothing: "Save" writes FileName as a silent WAV as long as the recording ran.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace AxMCI
    Public Class AxMMControl
        Inherits Control
        Implements ISupportInitialize

        Private mode As String = "closed"
        Private recordStarted As DateTime
        Private recordStopped As DateTime
        Public Property Notify As Boolean
        Public Property Wait As Boolean
        Public Property Shareable As Boolean
        Public Property DeviceType As String = ""
        Public Property FileName As String = ""

        Public Property Command As String
            Get
                Return mode
            End Get
            Set(ByVal value As String)
                Select Case value.ToLowerInvariant()
                    Case "open"
                        mode = "open"
                        recordStarted = DateTime.Now
                    Case "record"
                        mode = "recording"
                        recordStarted = DateTime.Now
                    Case "save"
                        If mode = "recording" Then recordStopped = DateTime.Now
                        ' The real control saves the captured sound, but this stub writes only
                        ' silence. The silence lasts from the last open or record to the last
                        ' stop, or to a save made while recording, and is zero seconds if that
                        ' span is negative.
                        WaveFile.WriteSilence(FileName, (recordStopped - recordStarted).TotalSeconds)
                    Case "play"
                        mode = "playing"
                    Case "stop"
                        If mode = "recording" Then recordStopped = DateTime.Now
                        mode = "stopped"
                    Case "close"
                        mode = "closed"
                End Select
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
