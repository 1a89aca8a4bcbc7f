' Base for objects that draw on the shared DirectX core. Subclasses supply setup, release and
' reset handling, and the constructor caches the core's device and wires them to the core.
Imports System.Drawing.Drawing2D
Imports elvelix.vistanaut.VistaCore
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D

Namespace vistanaut.ChartEngine
Public MustInherit Class cDXBase
 Protected _dxCore As cDXCore = Nothing
 Protected _device As Microsoft.DirectX.Direct3D.Device = Nothing
 Protected blnDisposed As Boolean = False

 Protected MustOverride Sub On_CoreReset(ByVal sender As Object)
 Protected MustOverride Sub InitDX()
 Protected MustOverride Sub DisposeDX()
 Public MustOverride Sub Dispose()

 Public Sub New(ByVal oDXCore As cDXCore)
  _dxCore = oDXCore
  _device = _dxCore.Device
  blnDisposed = False
  ' From here on, On_CoreReset runs on every CoreReset the core raises.
  AddHandler _dxCore.CoreReset, AddressOf On_CoreReset
 End Sub

End Class
End Namespace
