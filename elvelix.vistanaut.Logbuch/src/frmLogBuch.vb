' Declares private state fields for the partial form class frmLogBuch and contains no logic of its
' own.
Imports elvelix.vistanaut.config
Imports elvelix.Kernel

Partial Public Class frmLogBuch

    '#######################################################################################
    '   >>>>>             Global Private Variables and Classes Cl
    '#######################################################################################
    Private oLog As clsLogBuch
    ''' <summary>
    ''' A Boolean field starts as False until assigned.
    ''' </summary>
    Private blnInit As Boolean
    ''' <summary>
    ''' Starts as DateTime.MinValue until assigned.
    ''' </summary>
    Private datDatumLokal As DateTime
    ''' <summary>
    ''' Starts as False until assigned.
    ''' </summary>
    Private blnNavDaten As Boolean

End Class
