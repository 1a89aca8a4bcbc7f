' Declares an interface that requires implementers to provide one parameterless routine,
' ReadLayout.
Option Strict Off
Option Explicit On

Imports TeamControls_V2.TLC_Components.Interfaces.NumericSteps
Imports TeamKernel.DigiKrebs.NumericSteps
Imports TeamControls_V2.TLC_Components.Interfaces
Imports TeamKernel.DigiKrebs.Definition
Imports TeamControls_V2.TLC_Components.Interfaces.PanelBase
Imports TeamKernel.DigiKrebs

Imports System.Windows.Forms

Imports System.ComponentModel.DesignerSerializationVisibility
Imports System.ComponentModel.DefaultValueAttribute


''' <summary>
''' Callers holding this interface type can call ReadLayout without knowing the concrete class.
''' </summary>
Public Interface IColored_DKControl
    ''' <summary>
    ''' It takes no arguments and returns nothing, so its effect must occur within the implementing
    ''' object.
    ''' </summary>
    Sub ReadLayout()
End Interface
