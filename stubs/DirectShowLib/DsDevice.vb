' Stands in for DirectShowLib's DsDevice (a DirectShow video input device): the one stand-in
' camera this machine offers, named, with its device moniker.
Imports System.Runtime.InteropServices.ComTypes

Namespace DirectShowLib

    Public Class DsDevice
        Private ReadOnly _Name As String
        Private ReadOnly _Mon As IMoniker

        Public Sub New(ByVal mon As IMoniker, ByVal name As String)
            _Mon = mon
            _Name = name
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _Name
            End Get
        End Property

        Public ReadOnly Property Mon As IMoniker
            Get
                Return _Mon
            End Get
        End Property

        ''' <summary>The video input devices: the one stand-in camera.</summary>
        Public Shared Function GetVideoInputDevices() As DsDevice()
            ' Always returns one fixed device, whatever cameras the machine has, whereas
            ' DirectShowLib lists the system's video input devices.
            Return {New DsDevice(New DeviceMoniker("@device:pnp:stand-in-camera"), "Stand-in camera")}
        End Function
    End Class

    ''' <summary>A device moniker: it names its device; a moniker binds to nothing else here.</summary>
    Public Class DeviceMoniker
        Implements IMoniker

        Private ReadOnly _DisplayName As String

        Public Sub New(ByVal displayName As String)
            _DisplayName = displayName
        End Sub

        Public Sub GetDisplayName(pbc As IBindCtx, pmkToLeft As IMoniker, ByRef ppszDisplayName As String) Implements IMoniker.GetDisplayName
            ppszDisplayName = _DisplayName
        End Sub

        Public Function IsEqual(pmkOtherMoniker As IMoniker) As Integer Implements IMoniker.IsEqual
            Dim other As DeviceMoniker = TryCast(pmkOtherMoniker, DeviceMoniker)
            Return If(other IsNot Nothing AndAlso other._DisplayName = _DisplayName, 0, 1)
        End Function

        Public Sub Hash(ByRef pdwHash As Integer) Implements IMoniker.Hash
            pdwHash = _DisplayName.GetHashCode()
        End Sub

        Public Sub GetClassID(ByRef pClassID As Guid) Implements IMoniker.GetClassID
            pClassID = Guid.Empty
        End Sub

        Public Function IsDirty() As Integer Implements IMoniker.IsDirty
            Return 1
        End Function

        Public Sub BindToObject(pbc As IBindCtx, pmkToLeft As IMoniker, ByRef riidResult As Guid, ByRef ppvResult As Object) Implements IMoniker.BindToObject
            ' Binding the moniker to its capture filter throws here, so no DirectShow graph can be
            ' built from this device; a system device moniker binds to the device's filter.
            Throw New NotSupportedException()
        End Sub

        Public Sub BindToStorage(pbc As IBindCtx, pmkToLeft As IMoniker, ByRef riid As Guid, ByRef ppvObj As Object) Implements IMoniker.BindToStorage
            Throw New NotSupportedException()
        End Sub

        Public Sub CommonPrefixWith(pmkOther As IMoniker, ByRef ppmkPrefix As IMoniker) Implements IMoniker.CommonPrefixWith
            Throw New NotSupportedException()
        End Sub

        Public Sub ComposeWith(pmkRight As IMoniker, fOnlyIfNotGeneric As Boolean, ByRef ppmkComposite As IMoniker) Implements IMoniker.ComposeWith
            Throw New NotSupportedException()
        End Sub

        Public Sub [Enum](fForward As Boolean, ByRef ppenumMoniker As IEnumMoniker) Implements IMoniker.Enum
            ppenumMoniker = Nothing
        End Sub

        Public Sub GetSizeMax(ByRef pcbSize As Long) Implements IMoniker.GetSizeMax
            pcbSize = 0
        End Sub

        Public Sub GetTimeOfLastChange(pbc As IBindCtx, pmkToLeft As IMoniker, ByRef pFileTime As FILETIME) Implements IMoniker.GetTimeOfLastChange
            Throw New NotSupportedException()
        End Sub

        Public Sub Inverse(ByRef ppmk As IMoniker) Implements IMoniker.Inverse
            Throw New NotSupportedException()
        End Sub

        Public Function IsRunning(pbc As IBindCtx, pmkToLeft As IMoniker, pmkNewlyRunning As IMoniker) As Integer Implements IMoniker.IsRunning
            Return 1
        End Function

        Public Function IsSystemMoniker(ByRef pdwMksys As Integer) As Integer Implements IMoniker.IsSystemMoniker
            pdwMksys = 0
            Return 1
        End Function

        Public Sub Load(pStm As IStream) Implements IMoniker.Load
            Throw New NotSupportedException()
        End Sub

        Public Sub ParseDisplayName(pbc As IBindCtx, pmkToLeft As IMoniker, pszDisplayName As String, ByRef pchEaten As Integer, ByRef ppmkOut As IMoniker) Implements IMoniker.ParseDisplayName
            Throw New NotSupportedException()
        End Sub

        Public Sub Reduce(pbc As IBindCtx, dwReduceHowFar As Integer, ByRef ppmkToLeft As IMoniker, ByRef ppmkReduced As IMoniker) Implements IMoniker.Reduce
            ppmkReduced = Me
        End Sub

        Public Sub RelativePathTo(pmkOther As IMoniker, ByRef ppmkRelPath As IMoniker) Implements IMoniker.RelativePathTo
            Throw New NotSupportedException()
        End Sub

        Public Sub Save(pStm As IStream, fClearDirty As Boolean) Implements IMoniker.Save
            Throw New NotSupportedException()
        End Sub
    End Class

End Namespace
