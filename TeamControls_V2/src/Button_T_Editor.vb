Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel.Design

''' <summary>
''' Designer collection editor for cb_T cells. Items can only be edited, because adding and removing
''' are blocked.
''' </summary>
Public Class Button_T_Editor
    Inherits CollectionEditor

#Region "Ctor"
    Public Sub New(ByVal type As Type)
        MyBase.New(type)
    End Sub
#End Region

#Region "Properties"
    Protected Overrides Function CanRemoveInstance(ByVal value As Object) As Boolean
        'ButtonItems knnen nicht gelscht werden, um das Array nicht zu zerstren
        Return False
    End Function

    Protected Overrides Function CreateInstance(ByVal itemType As Type) As Object
        ' ButtonItems knnen nicht hinzugefgt werden, um das Array nicht zu zerstren
        Return Nothing
    End Function
#End Region

    ' Den Anzeigetext ndern, um die Positionswerte X und Y anzuzeigen
    Protected Overrides Function GetDisplayText(ByVal value As Object) As String
        ' Every item must be a cb_T, otherwise the cast throws.
        Dim item As cb_T = CType(value, cb_T)

        Dim xString As String = item.X.ToString
        Dim yString As String = item.Y.ToString

        ' A negative coordinate shows as blank, e.g. X = 2, Y = -1 gives "Cell (2,  )".
        If item.X < 0 Then
            xString = " "
        End If
        If item.Y < 0 Then
            yString = " "
        End If

        Return "Cell (" & xString & ", " & yString & ")"
    End Function

End Class
