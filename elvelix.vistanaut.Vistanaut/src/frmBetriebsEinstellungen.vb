' Designer half of a settings form derived from Form_DK. It disposes the designer's component
' container along with the form, and declares the form's radio button, button and check box
' controls plus private engine, log and loading-state fields.
Imports elvelix
Imports elvelix.vistanaut
Imports elvelix.IO
Imports BelneNix
Imports BelneNix.Api
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.Common
Imports elvelix.vistanaut.Mapping
Imports elvelix.vistanaut.Mapping.MapView
Imports elvelix.vistanaut.ChartEngine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBetriebsEinstellungen
    Inherits BelneNix.Form_DK

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container may be Nothing, and it is released only on an explicit Dispose (disposing
        ' True), not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents rbFlow As BelneNix.RadioButton_DK
    Friend WithEvents btnPolardiagramm As BelneNix.Button_DK
    Friend WithEvents chkAutopilot As BelneNix.CheckBox_DK

    Private oEngine As cEngine
    Private oLog As Logbuch.clsLogBuch
    Private blnLoad As Boolean = True    ' auch während InitializeComponent (Minimum setzt Value)

    Public blnGribRefresh As Boolean

    Private blnFlowFile_by_Start As Boolean

End Class
