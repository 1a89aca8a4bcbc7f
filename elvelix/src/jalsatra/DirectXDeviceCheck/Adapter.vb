Imports Microsoft.DirectX.Direct3D

Namespace jalsatra.DirectXDeviceCheck
    ''' <summary>
    ''' Fähigkeiten eines Grafikadapters für die Wahl der Geräteerzeugung in cDXCore. Liest die
    ''' Hardware-Caps einmal beim Anlegen.
    ''' </summary>
    Public Class Adapter
        Private udtCaps As Caps

        Public Sub New(ByVal intAdapter As Integer, ByVal ctlView As Control)
            udtCaps = Manager.GetDeviceCaps(intAdapter, DeviceType.Hardware)
        End Sub

        Public ReadOnly Property SupportsHardwareTnL() As Boolean
            Get
                Return udtCaps.DeviceCaps.SupportsHardwareTransformAndLight
            End Get
        End Property

        Public ReadOnly Property IsAPureDevice() As Boolean
            Get
                Return udtCaps.DeviceCaps.SupportsPureDevice
            End Get
        End Property
    End Class
End Namespace
