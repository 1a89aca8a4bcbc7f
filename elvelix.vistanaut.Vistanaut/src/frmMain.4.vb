Imports VistaCore.Win32Interop

Imports System.Drawing.Drawing2D

Imports TKGPSVarios

Imports TKColorSystem.CSF3

Imports elvelix.vistanaut.ChartEngine

Imports elvelix.Logbuch.Logbuch

Imports elvelix.Vistanaut.Detailpläne

Imports TeamControls_V2


Partial Public Class frmMain
    Inherits BelneNix.Form_DK

    'Images

    'Wegpunkte

    'Peilung

    'Routen

End Class
