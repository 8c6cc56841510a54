' Stands in for Camera_NET's Camera, CameraChoice, Resolution, ResolutionList and NormalizedRect
' (a DirectShow webcam library): the camera is DirectShowLib's stand-in device, and its frames
' are drawn bitmaps, the current time written on a coloured ground.
Imports System.Runtime.InteropServices.ComTypes
Imports DirectShowLib

Namespace Camera_NET

    Public Class Camera
        Private Shared ReadOnly Grounds As Color() = {Color.SteelBlue, Color.SeaGreen, Color.IndianRed, Color.DarkOrange, Color.MediumPurple}

        Private ReadOnly _Resolution As Resolution
        Private _Closed As Boolean

        Public Sub New(ByVal resolution As Resolution)
            _Resolution = resolution
        End Sub

        Public ReadOnly Property Resolution As Resolution
            Get
                Return _Resolution
            End Get
        End Property

        ''' <summary>The frame the camera shows now, at its resolution; Nothing once closed.</summary>
        Public Function GetFrame() As Bitmap
            If _Closed Then Return Nothing
            Dim w As Integer = _Resolution.Width, h As Integer = _Resolution.Height
            Dim bmp As New Bitmap(w, h, Imaging.PixelFormat.Format24bppRgb)
            Using g As Graphics = Graphics.FromImage(bmp), big As New Font(FontFamily.GenericSansSerif, h \ 6, GraphicsUnit.Pixel), small As New Font(FontFamily.GenericSansSerif, h \ 20, GraphicsUnit.Pixel), fmt As New StringFormat()
                Dim now As DateTime = DateTime.Now
                g.Clear(Grounds(now.Second Mod Grounds.Length))
                fmt.Alignment = StringAlignment.Center
                fmt.LineAlignment = StringAlignment.Center
                g.DrawString(now.ToString("HH:mm:ss"), big, Brushes.White, New RectangleF(0, 0, w, h), fmt)
                g.DrawString(_Resolution.ToString(), small, Brushes.White, New RectangleF(0, h * 2 \ 3, w, h \ 3), fmt)
            End Using
            Return bmp
        End Function

        Public Sub CloseAll()
            _Closed = True
        End Sub

        ''' <summary>The formats the device offers.</summary>
        Public Shared Function GetResolutionList(ByVal moniker As IMoniker) As ResolutionList
            If moniker Is Nothing Then Return Nothing
            Dim list As New ResolutionList()
            ' Every device gets the same four sizes in this order, so index 0 is always 640x480;
            ' the real library reads the formats the device reports.
            list.AddRange({New Resolution(640, 480), New Resolution(320, 240), New Resolution(800, 600), New Resolution(1280, 720)})
            Return list
        End Function

        ''' <summary>The device's property page: its name and formats.</summary>
        Public Shared Sub DisplayPropertyPage_Device(ByVal moniker As IMoniker, ByVal hwndOwner As IntPtr)
            ' Shows a message box with the name and sizes, where the real call opens the device's
            ' own DirectShow property page.
            If moniker Is Nothing Then Return
            Dim text As String = DisplayName(moniker) & vbCrLf & String.Join(vbCrLf, GetResolutionList(moniker).Select(Function(r) r.ToString()))
            MessageBox.Show(Control.FromHandle(hwndOwner), text, "Properties")
        End Sub

        Private Shared Function DisplayName(ByVal moniker As IMoniker) As String
            Dim name As String = ""
            moniker.GetDisplayName(Nothing, Nothing, name)
            Return name
        End Function
    End Class

    Public Class CameraChoice
        Public ReadOnly Devices As New List(Of DsDevice)

        Public Sub UpdateDeviceList()
            Devices.Clear()
            Devices.AddRange(DsDevice.GetVideoInputDevices())
        End Sub
    End Class

    Public Class Resolution
        Implements IComparable(Of Resolution)

        Public ReadOnly Width As Integer
        Public ReadOnly Height As Integer

        Public Sub New(ByVal width As Integer, ByVal height As Integer)
            Me.Width = width
            Me.Height = height
        End Sub

        Public Function CompareTo(other As Resolution) As Integer Implements IComparable(Of Resolution).CompareTo
            If other Is Nothing Then Return 1
            If Width <> other.Width Then Return Width.CompareTo(other.Width)
            Return Height.CompareTo(other.Height)
        End Function

        Public Overrides Function ToString() As String
            Return Width & "x" & Height
        End Function
    End Class

    Public Class ResolutionList
        Inherits List(Of Resolution)
    End Class

    ''' <summary>A rectangle in 0..1 coordinates of the video frame.</summary>
    Public Structure NormalizedRect
        Public left As Single
        Public top As Single
        Public right As Single
        Public bottom As Single

        Public Sub New(ByVal left As Single, ByVal top As Single, ByVal right As Single, ByVal bottom As Single)
            Me.left = left
            Me.top = top
            Me.right = right
            Me.bottom = bottom
        End Sub
    End Structure

End Namespace
