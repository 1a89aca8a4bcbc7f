' Draws one block of 2D screen text through a Direct3D font and a sprite, inside a rectangle whose
' top-left corner is the object's pixel position. The constructor and the Font setter build the
' Direct3D font from the stored drawing font at once. The Text, TextAlign and Size_Pixel setters
' only raise ReInit, so the next Draw rebuilds the font, and a device reset re-reads the device
' from the core and rebuilds it too. Draw relies on that font existing and creates and disposes
' its own sprite on every call.
Option Strict On
Option Explicit On
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D

Namespace jalsatra.ChartEngine
Public NotInheritable Class cText2D
    Inherits cPrimObject

    Private winFnt As System.Drawing.Font
    Private strText As String
    Private d3dFnt As Microsoft.DirectX.Direct3D.Font

    'Pos_Pix entspricht dem TopLeft der Textbox
    Private sizeRect As SizeF
    Private colText As Color
    Private alignText As ContentAlignment

    '-----------------------------------------------------------------------
    Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal enCoordRef As ObjCoordRef, ByVal fnt As System.Drawing.Font, ByVal strText As String)
        MyBase.New(oDXCore, pos_Pix, enCoordRef)
        ' Red text, top-left alignment, alpha blending and front-only culling are the defaults,
        ' and the Direct3D font is built here so it exists before the first Draw.
        winFnt = fnt
        Me.strText = strText
        colText = System.Drawing.Color.Red
        alignText = ContentAlignment.TopLeft
        Transparency = ObjTransparency.alphablend
        Culling = ObjCulling.front_only
        InitDX()
    End Sub

    '-----------------------------------------------------------------------
    Protected Overrides Sub On_CoreReset(ByVal sender As Object)
        'Handle Device Reset
        _device = _dxCore.Device
        DisposeDX()
        InitDX()
    End Sub

    '-----------------------------------------------------------------------
    Protected Overrides Sub InitDX()

        ' Any earlier Direct3D font is released first, so repeated rebuilds from setters, resets
        ' or ReInit never keep two device fonts alive.
        If d3dFnt IsNot Nothing Then
            If d3dFnt.Disposed = False Then d3dFnt.Dispose()
            d3dFnt = Nothing
        End If

        d3dFnt = New Microsoft.DirectX.Direct3D.Font(_device, winFnt)
        ReInit = False
    End Sub

    '-----------------------------------------------------------------------
    Protected Overrides Sub DisposeDX()

        If d3dFnt IsNot Nothing Then
            If d3dFnt.Disposed = False Then d3dFnt.Dispose()
            d3dFnt = Nothing
        End If

    End Sub

    '-----------------------------------------------------------------------
    Public Overrides Sub Dispose()
        DisposeDX()
        blnDisposed = True
    End Sub
#Region "Properties"
    '-----------------------------------------------------------------------
    Public Property Font() As System.Drawing.Font
        Get
            Return winFnt
        End Get
        Set(ByVal value As System.Drawing.Font)
            ' Unlike the other setters, this one rebuilds the Direct3D font at once instead of
            ' waiting for Draw.
            winFnt = value
            InitDX()
        End Set
    End Property

    '-----------------------------------------------------------------------
    Public Property Color() As Color
        Get
            Return colText
        End Get
        Set(ByVal value As Color)
            ' No rebuild is needed, because the colour is passed to DrawText on each call.
            colText = value
        End Set
    End Property

    '-----------------------------------------------------------------------
    Public Property Text() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            ' Only a real change flags a rebuild; assigning the same string leaves the font alone.
            If strText <> value Then
                ReInit = True
            End If

            strText = value
        End Set
    End Property

    '-----------------------------------------------------------------------
    Public Property TextAlign() As ContentAlignment
        Get
            Return alignText
        End Get
        Set(ByVal value As ContentAlignment)
            If alignText <> value Then ReInit = True

            alignText = value
        End Set
    End Property

    '-----------------------------------------------------------------------
    Public Property Size_Pixel() As SizeF
        Get
            ' The size is kept divided by 100 and scaled back here, so setting 200 × 50 stores 2 ×
            ' 0.5 and reads back as 200 × 50.
            Dim sizeRectPix As SizeF = sizeRect
            sizeRectPix.Width *= 100
            sizeRectPix.Height *= 100

            Return sizeRectPix
        End Get
        Set(ByVal value As SizeF)
            sizeRect = value
            sizeRect.Width /= 100
            sizeRect.Height /= 100
            ReInit = True
        End Set
    End Property
#End Region
    '-----------------------------------------------------------------------
    Public Sub Draw()
        'draw Primitive

        If Visible = False Then Exit Sub
        initDraw()

        ' A rebuild still pending from a setter is carried out here, before the font is used.
        If ReInit = True Then InitDX()

        'BoundingBox - Rectangle(left,top,width,height)
        Dim mode As Microsoft.DirectX.Direct3D.DrawTextFormat
        ' CInt rounds position and size to whole pixels; if no size was ever set, the rectangle is
        ' 0 × 0.
        Dim rct As Rectangle = New Rectangle(CInt(Pos_Pixel.X), CInt(Pos_Pixel.Y), CInt(Size_Pixel.Width), CInt(Size_Pixel.Height))
        ' A new sprite is made for each Draw and disposed at the end, so no sprite outlives the
        ' call or a device reset.
        Dim d3dSprite As Sprite = New Sprite(_device)
        d3dSprite.Begin(SpriteFlags.AlphaBlend)

        ' Each of the nine ContentAlignment values maps to one vertical flag (Top, VerticalCenter
        ' or Bottom) and one horizontal flag (Left, Center or Right); any other value leaves mode
        ' at zero.
        Select Case alignText
            Case ContentAlignment.BottomCenter
                mode = Microsoft.DirectX.Direct3D.DrawTextFormat.Bottom Or Microsoft.DirectX.Direct3D.DrawTextFormat.Center
            Case ContentAlignment.BottomLeft
                mode = Microsoft.DirectX.Direct3D.DrawTextFormat.Bottom Or Microsoft.DirectX.Direct3D.DrawTextFormat.Left
            Case ContentAlignment.BottomRight
                mode = Microsoft.DirectX.Direct3D.DrawTextFormat.Bottom Or Microsoft.DirectX.Direct3D.DrawTextFormat.Right
            Case ContentAlignment.MiddleCenter
                mode = Microsoft.DirectX.Direct3D.DrawTextFormat.VerticalCenter Or Microsoft.DirectX.Direct3D.DrawTextFormat.Center
            Case ContentAlignment.MiddleLeft
                mode = Microsoft.DirectX.Direct3D.DrawTextFormat.VerticalCenter Or Microsoft.DirectX.Direct3D.DrawTextFormat.Left
            Case ContentAlignment.MiddleRight
                mode = Microsoft.DirectX.Direct3D.DrawTextFormat.VerticalCenter Or Microsoft.DirectX.Direct3D.DrawTextFormat.Right
            Case ContentAlignment.TopCenter
                mode = Microsoft.DirectX.Direct3D.DrawTextFormat.Top Or Microsoft.DirectX.Direct3D.DrawTextFormat.Center
            Case ContentAlignment.TopLeft
                mode = Microsoft.DirectX.Direct3D.DrawTextFormat.Top Or Microsoft.DirectX.Direct3D.DrawTextFormat.Left
            Case ContentAlignment.TopRight
                mode = Microsoft.DirectX.Direct3D.DrawTextFormat.Top Or Microsoft.DirectX.Direct3D.DrawTextFormat.Right
        End Select

        d3dFnt.DrawText(d3dSprite, strText, rct, mode, colText)
        d3dSprite.End()
        d3dSprite.Dispose()

    End Sub

End Class
End Namespace
