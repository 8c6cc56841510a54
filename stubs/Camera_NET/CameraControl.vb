' Stands in for Camera_NET's CameraControl (a control showing a DirectShow camera's video with an
' overlay mixer): it shows the Camera's drawn frames, fitted to the control, with the overlay
' bitmap laid over them where it is not the colour key.
Imports System.Runtime.InteropServices.ComTypes

Namespace Camera_NET

    Public Class CameraControl
        Inherits Control

        Private _Camera As Camera
        Private _Moniker As IMoniker
        Private _Zoom As Rectangle
        Private _OutputSize As Size
        Private _Overlay As Bitmap
        Private _KeyedOverlay As Bitmap
        ''' <summary>
        ''' Frames are redrawn on this 200 ms timer, so the picture changes at most five times a
        ''' second, unlike the real control, which renders the camera's live stream.
        ''' </summary>
        Private ReadOnly _Timer As New Timer With {.Interval = 200}

        Public Event OutputVideoSizeChanged As EventHandler

        Public Property DirectShowLogFilepath As String = ""
        Public Property MixerEnabled As Boolean

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.Black
            AddHandler _Timer.Tick, Sub() Invalidate()
        End Sub

        Public ReadOnly Property Camera As Camera
            Get
                Return _Camera
            End Get
        End Property

        Public ReadOnly Property CameraCreated As Boolean
            Get
                Return _Camera IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property Moniker As IMoniker
            Get
                Return _Moniker
            End Get
        End Property

        Public ReadOnly Property Resolution As Resolution
            Get
                Return If(_Camera Is Nothing, Nothing, _Camera.Resolution)
            End Get
        End Property

        Public ReadOnly Property GDIColorKey As Color
            Get
                Return Color.FromArgb(255, 0, 255)
            End Get
        End Property

        Public ReadOnly Property OutputVideoSize As Size
            Get
                Return _OutputSize
            End Get
        End Property

        Public Property OverlayBitmap As Bitmap
            Get
                Return _Overlay
            End Get
            Set(value As Bitmap)
                _Overlay = value
                ' The mixer shows the video through the overlay's colour key pixels.
                _KeyedOverlay = Nothing
                If value IsNot Nothing Then
                    _KeyedOverlay = New Bitmap(value)
                    _KeyedOverlay.MakeTransparent(GDIColorKey)
                End If
                Invalidate()
            End Set
        End Property

        ''' <summary>Opens the camera at the resolution given, or at its first format.</summary>
        Public Sub SetCamera(ByVal moniker As IMoniker, ByVal resolution As Resolution)
            CloseCamera()
            If moniker Is Nothing Then Return
            If resolution Is Nothing Then resolution = Camera.GetResolutionList(moniker)(0)
            _Moniker = moniker
            _Camera = New Camera(resolution)
            _Zoom = New Rectangle(0, 0, resolution.Width, resolution.Height)
            _Timer.Start()
            UpdateOutputSize()
        End Sub

        Public Sub CloseCamera()
            _Timer.Stop()
            If _Camera IsNot Nothing Then _Camera.CloseAll()
            _Camera = Nothing
            _Moniker = Nothing
            OverlayBitmap = Nothing
            UpdateOutputSize()
            Invalidate()
        End Sub

        ''' <summary>The whole source frame as the camera gives it now.</summary>
        Public Function SnapshotSourceImage() As Bitmap
            If _Camera Is Nothing Then Return Nothing
            Return _Camera.GetFrame()
        End Function

        ''' <summary>Shows only this part (source pixels) of the frame.</summary>
        Public Sub ZoomToRect(ByVal rect As Rectangle)
            If _Camera Is Nothing Then Return
            rect.Intersect(New Rectangle(0, 0, Resolution.Width, Resolution.Height))
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
            _Zoom = rect
            Invalidate()
        End Sub

        ''' <summary>A point in the control to 0..1 coordinates of the source frame.</summary>
        Public Function ConvertWinToNorm(ByVal p As PointF) As PointF
            If _Camera Is Nothing Then Return PointF.Empty
            Dim video As Rectangle = VideoRect()
            If video.Width <= 0 OrElse video.Height <= 0 Then Return PointF.Empty
            Dim x As Single = _Zoom.X + (p.X - video.X) / video.Width * _Zoom.Width
            Dim y As Single = _Zoom.Y + (p.Y - video.Y) / video.Height * _Zoom.Height
            Return New PointF(x / Resolution.Width, y / Resolution.Height)
        End Function

        ' Where the video is drawn: the frame fitted into the control, keeping its aspect.
        Private Function VideoRect() As Rectangle
            If _Camera Is Nothing OrElse ClientSize.Width <= 0 OrElse ClientSize.Height <= 0 Then Return Rectangle.Empty
            Dim scale As Double = Math.Min(ClientSize.Width / Resolution.Width, ClientSize.Height / Resolution.Height)
            Dim w As Integer = CInt(Resolution.Width * scale), h As Integer = CInt(Resolution.Height * scale)
            Return New Rectangle((ClientSize.Width - w) \ 2, (ClientSize.Height - h) \ 2, w, h)
        End Function

        Private Sub UpdateOutputSize()
            Dim size As Size = VideoRect().Size
            If size = _OutputSize Then Return
            _OutputSize = size
            RaiseEvent OutputVideoSizeChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            UpdateOutputSize()
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _Camera Is Nothing Then Return
            Dim video As Rectangle = VideoRect()
            Using frame As Bitmap = _Camera.GetFrame()
                If frame Is Nothing Then Return
                e.Graphics.DrawImage(frame, video, _Zoom, GraphicsUnit.Pixel)
            End Using
            If MixerEnabled AndAlso _KeyedOverlay IsNot Nothing Then e.Graphics.DrawImage(_KeyedOverlay, video)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                CloseCamera()
                _Timer.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
