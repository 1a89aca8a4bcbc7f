' Plain value structures with no logic. typKachel holds a tile's file name, chart name and scale
' fields, and typMapRegion holds a rectangle's edges.
Namespace vistanaut.ChartEngine
Public Structure typKachel
    Dim strDateiname As String
    Dim strKartenname As String
    Dim intMassstab As Integer
    ''' <summary>
    ''' Massstab als Wert 1/x
    ''' </summary>
    Dim dblMassstab As Double
    Dim intMasszahl As Integer
    Dim blnAktuelle As Boolean
    Dim intGroessePix As Integer
End Structure
#Region "new structures 13.9.07"
    ''' <summary>
    ''' Pixel and geographic edges are stored independently as Single, and nothing here keeps them
    ''' consistent.
    ''' </summary>
    Public Structure typMapRegion
        Dim pix_xLinks As Single
        Dim pix_xRechts As Single
        Dim pix_yUnten As Single
        Dim pix_yOben As Single

        Dim geo_xLinks As Single
        Dim geo_xRechts As Single
        Dim geo_yUnten As Single
        Dim geo_yOben As Single
    End Structure
#End Region
End Namespace
