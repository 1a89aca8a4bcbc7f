' Holds shared defaults for 3D font tessellation and depth, and builds the sans-serif fonts used
' for 3D text.
Imports System.Drawing
Imports System.Drawing.Text

Namespace vistanaut.ChartEngine
Public Class DrawTools

 Public Shared defaultFontDeviation As Single = 0.01 '<parampoint>4b) Tessellations-Abweichung (Default: 0.01)</parampoint>
 Public Shared defaultFontExtrusion As Single = 0.01 '<parampoint>4c) Tiefe der 3D-Fonts (Default: 0.01)</parampoint>

 Public Shared Function Font3D(ByVal sngSizePts As Single, ByVal style As FontStyle) As System.Drawing.Font
  ' The size is read in points, and the family is always the generic sans-serif one, whatever
  ' style is asked for.
  Font3D = New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, sngSizePts, style, System.Drawing.GraphicsUnit.Point)
 End Function

End Class
End Namespace
