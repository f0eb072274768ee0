' Stand-in for the Argus.Audio sound recorder: a device is not rebuilt here. There is no sound input on this
' machine, so a take holds silence: StopRecording writes a PCM wave file (16-bit mono, 8 kHz) as long as the
' recording ran (only the members the programs call).
Imports System.IO

Namespace Argus.Audio

    Public Class Recording
        Private Const SampleRate As Integer = 8000
        Private _started As DateTime
        Private _recording As Boolean

        ''' <summary>The wave file that StopRecording writes.</summary>
        Public Property Filename As String = ""

        Public Sub StartRecording()
            _started = DateTime.Now
            _recording = True
        End Sub

        Public Sub StopRecording()
            If Not _recording Then Return
            _recording = False
            Dim samples As Integer = CInt(Math.Min(Integer.MaxValue \ 4, (DateTime.Now - _started).TotalSeconds * SampleRate))
            Dim dataBytes As Integer = samples * 2
            Using w As New BinaryWriter(File.Create(Filename))
                w.Write(System.Text.Encoding.ASCII.GetBytes("RIFF"))
                w.Write(36 + dataBytes)
                w.Write(System.Text.Encoding.ASCII.GetBytes("WAVEfmt "))
                w.Write(16)
                w.Write(CShort(1))
                w.Write(CShort(1))
                w.Write(SampleRate)
                w.Write(SampleRate * 2)
                w.Write(CShort(2))
                w.Write(CShort(16))
                w.Write(System.Text.Encoding.ASCII.GetBytes("data"))
                w.Write(dataBytes)
                w.Write(New Byte(dataBytes - 1) {})
            End Using
        End Sub
    End Class
End Namespace
