Imports System.Drawing
''' <summary>
''' Each type has its own image. When the standard flags are set, width and height come from the
''' settings.
''' </summary>
Public Class StandardButton_dk
  Inherits Button_DK

  ''' <summary>
  ''' The first twelve members count from 0 to 11. Each alias takes one of those values, so Typ =
  ''' Speichern is the same as enSpeichern and reaches the same Select cases and width rule.
  ''' </summary>
  Public Enum enumButtonTyp
    enNo
    enOk
    enCancel
    enWeiter
    enZurueck
    enLaden
    enSpeichern
    enDrucken
    enLoeschen
    enNeuerEintrag
    enInfo
    enEdit
    ' Namen aus den Designern der Aufrufer: dieselben Knopftypen
    Standard = enNo
    Standard_Standard = enNo
    enStandard = enNo
    Normal = enNo
    typSmall = enNo
    typBreiteHoeheStandard = enNo
    OK = enOk
    btnOK = enOk
    cmdOK = enOk
    enAuswahlUebernehmen = enOk
    [Resume] = enOk
    Cancel = enCancel
    Abbrechen = enCancel
    Abbrechen_X = enCancel
    Abbruch = enCancel
    enAbbruch = enCancel
    btnAbbrechen = enCancel
    btnCancel = enCancel
    button_cancel = enCancel
    cmdAbbruch = enCancel
    Standard_Abbrechen = enCancel
    OK_Abbruch = enCancel
    esc_Close = enCancel
    Exit_Click = enCancel
    Beenden = enCancel
    Warning = enCancel
    Weiter = enWeiter
    Zurueck = enZurueck
    back = enZurueck
    Laden = enLaden
    Load = enLaden
    Save = enSpeichern
    Speichern = enSpeichern
    Sichern = enSpeichern
    btnSpeichern = enSpeichern
    button_save = enSpeichern
    Drucken = enDrucken
    Delete = enLoeschen
    Del = enLoeschen
    Löschen = enLoeschen
    enDelete = enLoeschen
    btnDelete = enLoeschen
    enEintragLoeschen = enLoeschen
    Add = enNeuerEintrag
    Neu = enNeuerEintrag
    [New] = enNeuerEintrag
    btnInfo = enInfo
    Edit = enEdit
    Edit_Green = enEdit
    Bearbeiten = enEdit
    ' Knopftypen ohne eigenes Bild
    enLeft
    ''' <summary>
    ''' Implicit values continue from the previous member, Bearbeiten = enEdit = 11. That makes
    ''' enLeft 12, enRight 13 and so on up to Table at 20, clear of the image types 0 to 11. These
    ''' types match no Select case, so they keep whatever image the button already had.
    ''' </summary>
    enRight
    enHome
    enSetReferenePos
    enShowOnChart
    btnSearchGPS
    Stopp_Bestaetigung_Abbruch_CheckButton
    [Custom]
    Table
  End Enum
  ''' <summary>
  ''' The default is enNo, which the constructor sets again. It has no image and takes the small
  ''' width.
  ''' </summary>
  Private udtTyp As enumButtonTyp

  ''' <summary>
  ''' Size is reapplied once the handle exists, but only the OK and Cancel images are set again
  ''' here.
  ''' </summary>
  Private Sub Button_DK_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
    ' Designer values for Width or Height may be assigned after Typ. Calling SetSize here
    ' reapplies the standard dimensions once the handle exists, as long as the flags are still
    ' True.
    SetSize()
    ' The transparent colour is set before the images are assigned, so it is in place for
    ' whichever image follows.
    ImageTransparentColor = Color.FromArgb(255, 0, 255)
    Select Case udtTyp
      Case enumButtonTyp.enOk
        Image = My.Resources.Button_OK_Bild
      Case enumButtonTyp.enCancel
        Image = My.Resources.Button_Cancel_Bild
    End Select
  End Sub
  Private blnStandardHeight As Boolean
  Private blnStandardWidth As Boolean
  ''' <summary>
  ''' The flags are read only in SetSize. Changing one does not resize the button until Typ is set
  ''' or the handle is created.
  ''' </summary>
  Public Property StandardWidth() As Boolean
    Get
      Return blnStandardWidth
    End Get
    Set(ByVal value As Boolean)
      blnStandardWidth = value
    End Set
  End Property
  Public Property StandardHeight() As Boolean
    Get
      Return blnStandardHeight
    End Get
    Set(ByVal value As Boolean)
      blnStandardHeight = value
    End Set
  End Property
  ''' <summary>
  ''' enWeiter and enZurueck take the large width, all others the small one. A flag set to False
  ''' leaves that dimension unchanged.
  ''' </summary>
  Private Sub SetSize()
    ' For example, enWeiter gets ButtonWidthLarge, while enOk, enNo or enLeft get
    ' ButtonWidthSmall. Aliases such as back count as enZurueck and also get the large width.
    If blnStandardWidth Then
      If udtTyp = enumButtonTyp.enWeiter Or udtTyp = enumButtonTyp.enZurueck Then
        Width = My.Settings.ButtonWidthLarge
      Else
        Width = My.Settings.ButtonWidthSmall

      End If
    End If
    If blnStandardHeight Then Height = My.Settings.ButtonHeight
  End Sub
  Public Property Typ() As enumButtonTyp
    Get
      Return udtTyp
    End Get
    Set(ByVal value As enumButtonTyp)
      ' Types without a case keep the previous image. Changing Typ from enOk to enNo leaves the OK
      ' image in place.
      udtTyp = value
      Select Case udtTyp
        Case enumButtonTyp.enOk
          Image = My.Resources.Button_OK_Bild
        Case enumButtonTyp.enCancel
          Image = My.Resources.Button_Cancel_Bild
        Case enumButtonTyp.enWeiter
          Image = My.Resources.Button_Weiter_Bild
        Case enumButtonTyp.enZurueck
          Image = My.Resources.Button_Zurueck_Bild
        Case enumButtonTyp.enSpeichern
          Image = My.Resources.Button_Speichern_Bild
        Case enumButtonTyp.enLaden
          Image = My.Resources.Button_Laden_Bild
        Case enumButtonTyp.enDrucken
          Image = My.Resources.Button_Drucken_Bild
        Case enumButtonTyp.enLoeschen
          Image = My.Resources.Button_Delete
        Case enumButtonTyp.enNeuerEintrag
          Image = My.Resources.Button_NeuerEintrag
        Case enumButtonTyp.enInfo
          Image = My.Resources.Button_Info_Bild
        Case enumButtonTyp.enEdit
          Image = My.Resources.Button_Edit
      End Select
      ' Called again because the width depends on the type.
      SetSize()
    End Set
  End Property

  ''' <summary>
  ''' Reassigns the image for the current type before the click is raised; enNo leaves it as it
  ''' is.
  ''' </summary>
  Protected Overrides Sub OnClick(ByVal ea As System.EventArgs)
    ' This is the same type-to-image mapping as in the Typ setter. A new image type must be added
    ' to both lists, or a click would not restore its image.
    Select Case udtTyp
      Case enumButtonTyp.enOk
        Image = My.Resources.Button_OK_Bild
      Case enumButtonTyp.enCancel
        Image = My.Resources.Button_Cancel_Bild
      Case enumButtonTyp.enWeiter
        Image = My.Resources.Button_Weiter_Bild
      Case enumButtonTyp.enZurueck
        Image = My.Resources.Button_Zurueck_Bild
      Case enumButtonTyp.enSpeichern
        Image = My.Resources.Button_Speichern_Bild
      Case enumButtonTyp.enLaden
        Image = My.Resources.Button_Laden_Bild
      Case enumButtonTyp.enDrucken
        Image = My.Resources.Button_Drucken_Bild
      Case enumButtonTyp.enLoeschen
        Image = My.Resources.Button_Delete
      Case enumButtonTyp.enNeuerEintrag
        Image = My.Resources.Button_NeuerEintrag
      Case enumButtonTyp.enInfo
        Image = My.Resources.Button_Info_Bild
      Case enumButtonTyp.enEdit
        Image = My.Resources.Button_Edit
    End Select
    MyBase.OnClick(ea)

  End Sub
  ''' <summary>
  ''' The flags are set to True before SetSize, so a new button takes the widths and height from the
  ''' settings at once. The Button_DK constructor has already set the font and colours by this
  ''' point.
  ''' </summary>
  Public Sub New()
    udtTyp = enumButtonTyp.enNo
    blnStandardHeight = True
    blnStandardWidth = True
    SetSize()
  End Sub

End Class
