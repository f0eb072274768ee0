' Stand-in for the AForge video capture library (AForge.Video, AForge.Video.DirectShow, AForge.Controls): a device
' is not rebuilt here. There is no DirectShow on this machine, so the device list is empty and a player started on
' a device shows no frames (only the members the programs call).
Namespace AForge.Video

    ''' <summary>A source of video frames.</summary>
    Public Interface IVideoSource
        ReadOnly Property Source As String
    End Interface
End Namespace

Namespace AForge.Video.DirectShow

    Public Class FilterCategory
        Public Shared ReadOnly VideoInputDevice As New Guid("860BB310-5D01-11D0-BD3B-00A0C911CE86")
    End Class

    ''' <summary>One capture device: its display name and the moniker that opens it.</summary>
    Public Class FilterInfo
        Public ReadOnly Property Name As String
        Public ReadOnly Property MonikerString As String

        Public Sub New(name As String, monikerString As String)
            Me.Name = name
            Me.MonikerString = monikerString
        End Sub
    End Class

    ''' <summary>The devices of a category. Without DirectShow no device is found.</summary>
    Public Class FilterInfoCollection
        Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of FilterInfo)

        Public Sub New(category As Guid)
            MyBase.New(New System.Collections.Generic.List(Of FilterInfo)())
        End Sub
    End Class

    ''' <summary>A frame size the device can deliver.</summary>
    Public Class VideoCapabilities
        Public ReadOnly Property FrameSize As Size

        Public Sub New(frameSize As Size)
            Me.FrameSize = frameSize
        End Sub
    End Class

    Public Class VideoCaptureDevice
        Implements AForge.Video.IVideoSource

        Private ReadOnly _moniker As String

        Public Sub New(deviceMoniker As String)
            _moniker = deviceMoniker
        End Sub

        Public ReadOnly Property Source As String Implements AForge.Video.IVideoSource.Source
            Get
                Return _moniker
            End Get
        End Property

        ''' <summary>The modes the device offers: none here, as no device can be opened.</summary>
        Public ReadOnly Property VideoCapabilities As VideoCapabilities()
            Get
                Return New VideoCapabilities() {}
            End Get
        End Property

        Public Property VideoResolution As VideoCapabilities
    End Class
End Namespace

Namespace AForge.Controls

    ''' <summary>A control that shows the frames of a video source; with no device it stays blank.</summary>
    Public Class VideoSourcePlayer
        Inherits Control

        Private _running As Boolean

        Public Property VideoSource As AForge.Video.IVideoSource
        Public Property BorderColor As Color = Color.Black

        Public ReadOnly Property IsRunning As Boolean
            Get
                Return _running
            End Get
        End Property

        Public Sub Start()
            _running = VideoSource IsNot Nothing
            Invalidate()
        End Sub

        Public Sub SignalToStop()
            _running = False
        End Sub

        Public Sub WaitForStop()
            _running = False
            Invalidate()
        End Sub

        ''' <summary>The frame shown last: Nothing, as no device delivers frames here.</summary>
        Public Function GetCurrentVideoFrame() As Bitmap
            Return Nothing
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using pen As New Pen(BorderColor)
                e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub
    End Class
End Namespace
