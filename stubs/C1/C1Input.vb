' Stand-in for ComponentOne C1.Win.C1Input (C1TextBox, C1NumericEdit, C1DateEdit and the option
' objects the designers set): TextBox-based controls whose Value follows the typed text.
Imports System.ComponentModel
Imports System.Globalization

Namespace C1.Win.C1Input

#Region "Enums, Optionen"
    Public Enum FormatInfoInheritFlags
        None = 0
        All = &HFFFF
    End Enum
    Public Enum MaskInfoInheritFlags
        None = 0
        All = &HFFFF
    End Enum
    Public Enum ParseInfoInheritFlags
        None = 0
        All = &HFFFF
    End Enum
    Public Enum PostValidationInheritFlags
        None = 0
        All = &HFFFF
    End Enum
    Public Enum PreValidationInheritFlags
        None = 0
        All = &HFFFF
    End Enum
    Public Enum ShowLiteralsEnum
        FreeFormat = 0
    End Enum
    Public Enum DateTimeStyleFlags
        None = 0
    End Enum
    Public Enum NumberStyleFlags
        None = 0
    End Enum
    Public Enum PostValidationTypeEnum
        ValuesAndIntervals = 0
    End Enum
    Public Enum PreValidationTypeEnum
        ExactList = 0
    End Enum
    Public Enum RegexOptionFlags
        None = 0
    End Enum

    Public Class FormatInfo
        Public Property Inherit As FormatInfoInheritFlags = FormatInfoInheritFlags.All
    End Class
    Public Class ErrorInfo
        Public Property BeepOnError As Boolean
        Public Property ErrorMessage As String
        Public Property ErrorMessageCaption As String
        Public Property ShowErrorMessage As Boolean = True
    End Class
    Public Class MaskInfo
        Public Property AutoTabWhenFilled As Boolean
        Public Property CopyWithLiterals As Boolean
        Public Property Inherit As MaskInfoInheritFlags = MaskInfoInheritFlags.All
        Public Property PromptChar As Char = "_"c
        Public Property ShowLiterals As ShowLiteralsEnum
        Public Property StoredEmptyChar As Char = " "c
    End Class
    Public Class ParseInfo
        Public Property DateTimeStyle As DateTimeStyleFlags
        Public Property Inherit As ParseInfoInheritFlags = ParseInfoInheritFlags.All
        Public Property NumberStyle As NumberStyleFlags
    End Class
    Public Class PostValidation
        Public Property Inherit As PostValidationInheritFlags = PostValidationInheritFlags.All
        Public Property Validation As PostValidationTypeEnum
    End Class
    Public Class PreValidation
        Public Property Inherit As PreValidationInheritFlags = PreValidationInheritFlags.All
        Public Property ItemSeparator As String = "|"
        Public Property PatternString As String = ""
        Public Property RegexOptions As RegexOptionFlags
        Public Property Validation As PreValidationTypeEnum
    End Class
    Public Class UIStrings
        Public Property Content As String()
    End Class

    ''' <summary>Einstellungen des Rechner-Aufklappfensters; das Fenster selbst gibt es hier nicht.</summary>
    Public Class DropDownCalculator
        Public Property AccessibleDescription As String
        Public Property AccessibleName As String
        Public Property BackgroundImage As Image
        Public Property BackgroundImageLayout As ImageLayout
        Public Property ButtonFlatStyle As FlatStyle
        Public Property DisplayFormat As String
        Public Property Font As Font
        Public Property FormatOnClose As Boolean
        Public Property RightToLeft As RightToLeft
        Public Property StoredFormat As String
        Public ReadOnly Property UIStrings As New UIStrings
    End Class

    ''' <summary>Kalender des Datumsfeldes.</summary>
    Public Class DropDownCalendar
        Inherits MonthCalendar
        Public Property ShowClearButton As Boolean
        Public Property ShowTodayButton As Boolean = True
    End Class
#End Region

    ''' <summary>
    ''' TextBox mit Wert: Value liest den Text in den Typ des Feldes, ein gesetzter Wert wird als Text
    ''' gezeigt. ValidateText übernimmt den Text und meldet eine Änderung über ValueChanged.
    ''' </summary>
    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Private oWert As Object = DBNull.Value
        Private blnSetzen As Boolean
        Public Event ValueChanged As EventHandler

        ''' <summary>
        ''' DisplayFormat, EditFormat, MaskInfo, EditMask and the validation settings are only
        ''' stored in this stub. Nothing here applies a mask, format or validation rule, unlike
        ''' C1Input, which uses them while editing and when the text is checked.
        ''' </summary>
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property ErrorInfo As New ErrorInfo
        Public ReadOnly Property MaskInfo As New MaskInfo
        Public ReadOnly Property ParseInfo As New ParseInfo
        Public ReadOnly Property PostValidation As New PostValidation
        Public ReadOnly Property PreValidation As New PreValidation
        Public Property EditMask As String

        Public Property Value As Object
            Get
                Return oWert
            End Get
            Set(ByVal value As Object)
                Dim oNeu As Object = value
                If value Is Nothing OrElse (TypeOf value Is String AndAlso Not Lesen(CStr(value), oNeu)) Then oNeu = DBNull.Value
                blnSetzen = True
                Text = If(TypeOf oNeu Is DBNull, "", Zeigen(oNeu))
                blnSetzen = False
                Uebernehmen(oNeu)
            End Set
        End Property

        ''' <summary>Liest den Text; leerer Text gibt DBNull. False, wenn er nicht zu lesen ist.</summary>
        Public Function ValidateText() As Boolean
            Dim oNeu As Object = Nothing
            If blnSetzen Then Return True
            If Text.Trim = "" Then
                oNeu = DBNull.Value
            ElseIf Not Lesen(Text, oNeu) Then
                Return False
            End If
            Uebernehmen(oNeu)
            Return True
        End Function

        Private Sub Uebernehmen(ByVal oNeu As Object)
            If Object.Equals(oNeu, oWert) Then Exit Sub
            oWert = oNeu
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Function Lesen(ByVal s As String, ByRef oWert As Object) As Boolean
            oWert = s
            Return True
        End Function

        Protected Overridable Function Zeigen(ByVal oWert As Object) As String
            Return oWert.ToString
        End Function

        ''' <summary>
        ''' A text that cannot be read leaves Value as it was, and here it neither cancels
        ''' validation nor shows the ErrorInfo message, whereas C1Input reports such an error as
        ''' ErrorInfo sets.
        ''' </summary>
        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            ValidateText()
            MyBase.OnValidating(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1NumericEdit
        Inherits C1TextBox

        Public ReadOnly Property Calculator As New DropDownCalculator

        Public Sub New()
            TextAlign = HorizontalAlignment.Right
        End Sub

        Protected Overrides Function Lesen(ByVal s As String, ByRef oWert As Object) As Boolean
            Dim dbl As Double
            If Not Double.TryParse(s, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, dbl) Then Return False
            oWert = dbl
            Return True
        End Function
    End Class

    Public Class C1DateEdit
        Inherits C1TextBox

        Public ReadOnly Property Calendar As New DropDownCalendar

        Protected Overrides Function Lesen(ByVal s As String, ByRef oWert As Object) As Boolean
            Dim dat As Date
            If Not Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, dat) Then Return False
            oWert = dat
            Return True
        End Function

        Protected Overrides Function Zeigen(ByVal oWert As Object) As String
            Return CDate(oWert).ToString("g", CultureInfo.CurrentCulture)
        End Function
    End Class

End Namespace
