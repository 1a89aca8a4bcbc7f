' Keeps the chart tiles available for one position and tracks which one is current. Add grows the
' list one entry at a time. The Aktuelle setter keeps the current index and each tile's
' blnAktuelle flag in step, so only the selected tile carries the flag. New and Reset start with
' no tiles and no current index (-1). Masstab_Minus and Masstab_Plus give the index one step down
' or up the list, or -1 at an end.
Namespace vistanaut.ChartEngine
Public Class cPosKarten


  ' Gibt an, wieviele Karten insgesamt für diese Position verfügbar sind
  Private intAnzahlKarten As Integer

  ' Enthält alle Kacheln für diese Position, absteigend vom größten bis zum kleinsten Maßstab
  Private audtKachelliste() As typKachel

  ' Wenn <> -1, Index der aktuellen Karte
  Private intAktuelle As Integer

  Public Sub Reset()
    intAnzahlKarten = 0
    ' Leaves a one-element array although the count is zero; the next Add overwrites slot 0 first.
    ReDim audtKachelliste(0)
    intAktuelle = -1
  End Sub

  Public Sub Add(ByVal udtKachel As typKachel)
    Dim intPosPunkt As Integer
    ' Grows the array by one so the new tile lands at index intAnzahlKarten.
    ReDim Preserve audtKachelliste(intAnzahlKarten)

    With audtKachelliste(intAnzahlKarten)
      .strDateiname = udtKachel.strDateiname
      .strKartenname = udtKachel.strKartenname
      If .strKartenname = "" Then
        intPosPunkt = .strDateiname.LastIndexOf(".")
        ' For "abc.kap" the name becomes "abc"; a dot at position 0, as in ".kap", gives no name
        ' here, so the fallback below uses the whole file name.
        If intPosPunkt > 0 Then
          .strKartenname = .strDateiname.Substring(0, intPosPunkt)
        End If
      End If
      If .strKartenname = "" Then .strKartenname = .strDateiname
      .intMassstab = udtKachel.intMassstab
      .dblMassstab = udtKachel.dblMassstab
      .intMasszahl = udtKachel.intMasszahl
      .blnAktuelle = udtKachel.blnAktuelle
      .intGroessePix = udtKachel.intGroessePix
    End With
    intAnzahlKarten += 1
  End Sub

  ' Anzahl der Karten für Position
  Public ReadOnly Property Anzahl() As Integer
    Get
      Return intAnzahlKarten
    End Get
  End Property

  Default Public ReadOnly Property Karte(ByVal intIndex As Integer) As typKachel
    Get
      ' An out-of-range index returns an empty default tile instead of throwing.
      If intIndex < 0 Or intIndex >= intAnzahlKarten Then
        Dim udtLeer As typKachel
        Return udtLeer
      End If
      Return audtKachelliste(intIndex)
    End Get
  End Property

  ' Dateiname aktuelle Karte
  Public ReadOnly Property DateinameAktuelle() As String
    Get
      If intAktuelle < 0 Then Return ""
      Return audtKachelliste(intAktuelle).strDateiname
    End Get
  End Property

  ' Maßstabszahl der aktuellen Karte
  Public ReadOnly Property MasstabAktuell() As Integer
    Get
      Dim intAktuelle As Integer
      ' This local hides the field of the same name and reads it through the property.
      intAktuelle = Me.Aktuelle
      If intAktuelle >= 0 Then
        Return Me.Karte(intAktuelle).intMasszahl
      Else
        Return 0
      End If
    End Get
  End Property

  Public Property Aktuelle() As Integer
    Get
      Return intAktuelle
    End Get
    Set(ByVal Wert As Integer)
      Dim intIndex As Integer
      ' Clears every flag first, so a value of -1 leaves no tile marked.
      For intIndex = 0 To intAnzahlKarten - 1
        audtKachelliste(intIndex).blnAktuelle = False
      Next
      intAktuelle = Wert
      If intAktuelle >= 0 Then
        audtKachelliste(intAktuelle).blnAktuelle = True
      End If
    End Set
  End Property

  Public ReadOnly Property Masstab_Minus() As Integer
    Get
      If intAktuelle > 0 Then
        Return intAktuelle - 1
      Else
        Return -1
      End If
    End Get
  End Property

  Public ReadOnly Property Masstab_Plus() As Integer
    Get
      ' With no current tile (-1) and at least one tile, this yields 0; with 3 tiles and current
      ' 2, it yields -1.
      If intAktuelle < intAnzahlKarten - 1 Then
        Return intAktuelle + 1
      Else
        Return -1
      End If
    End Get
  End Property

  Public Sub New()
    intAnzahlKarten = 0
    intAktuelle = -1
  End Sub

End Class
End Namespace
