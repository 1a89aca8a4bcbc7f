' Typed list of cb_T buttons built on CollectionBase. Every member forwards to the base List,
' which does the storage, ordering and lookup. The indexer casts each stored item back to cb_T.
Imports System
Imports System.Collections
Imports System.Windows.Forms
Imports System.ComponentModel.Design

Public Class CollectionButton_T
    Inherits CollectionBase

    Public Sub New()
        MyBase.New()
    End Sub

    Default Public Property Item(ByVal index As Integer) As cb_T
        Get
            ' Passing an index outside 0..Count-1 makes the base list throw.
            Return CType(List(index), cb_T)
        End Get
        Set(ByVal Value As cb_T)
            List(index) = Value
        End Set
    End Property

    Public Sub Add(ByVal btn As cb_T)
        List.Add(btn)
    End Sub

    Public Function IndexOf(ByVal value As cb_T) As Integer
        Return List.IndexOf(value)
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As cb_T)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As cb_T)
        List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As cb_T) As Boolean
        Return List.Contains(value)
    End Function

End Class
