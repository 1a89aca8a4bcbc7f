Imports System.Drawing.Imaging

Namespace vistanaut.ChartEngine

Partial Public Class dxButton

    ''' <summary>
    ''' Gibt dem Symbol das Bild des aktuellen Zustands (inaktiv, mouseover, mouseclick) und
    ''' fordert das Neuzeichnen an. Ohne Engine oder ohne Bild bleibt alles, wie es ist.
    ''' </summary>
    Private Sub Update_Button()
        If oEngine Is Nothing Or oSymbol Is Nothing Then Exit Sub
        '----------------------------------------------------------------------------
        Dim img As Bitmap = imgStandard
        Select Case enStatus
            Case enumButtonStatus.mouseover : img = imgMouseOver
            Case enumButtonStatus.mouseclick : img = imgMouseClick
        End Select
        If img Is Nothing Then Exit Sub
        '----------------------------------------------------------------------------
        ' Die Bilder sind auf Zweierpotenzen vergrößert; genutzt wird nur Breite x Höhe.
        oSymbol.PictureSymbol(ImageFormat.Png, New Size(Me.Width, Me.Height)) = img
        enStatusAlt = enStatus
        oEngine.setUpdateFlag()
    End Sub

    ''' <summary>
    ''' Größe der Eckenrundung: sngCornerRoundness Prozent der kürzeren Seite. Unter 2 Pixeln
    ''' wird eckig gezeichnet (False).
    ''' </summary>
    Private Function CornerRound(ByVal rc As Rectangle, ByRef sz As Size) As Boolean
        Dim intRund As Integer = CInt(sngCornerRoundness / 100 * Math.Min(rc.Width, rc.Height))
        sz = New Size(intRund, intRund)
        Return intRund >= 2
    End Function

End Class
End Namespace
