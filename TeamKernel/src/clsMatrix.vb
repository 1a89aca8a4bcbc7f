Imports System.Math
Imports System.Windows.Forms
Public Class clsMatritzenFunktionen

  Public Class clsBasisMatritzen

  End Class

  ''' <summary>
  ''' Wraps a rows×columns Double array. Products and Inverse return Nothing when the shapes do not
  ''' fit or inversion fails.
  ''' </summary>
  Public Class clsMatrix

    ''' <summary>
    ''' Raised by the inversion with the routine name and an error text.
    ''' </summary>
    Public Event MatrixCalc_Error(ByVal strModul As String, ByVal strMeldung As String)

    ''' <summary>
    ''' Dimension1 and Dimension2 are refreshed only by the constructors and the Value setter, so
    ''' code that replaces this array directly must keep them in step.
    ''' </summary>
    Public adblValue(,) As Double 'Multiplikationsmatrix

    Private intDimension1 As Integer 'Attribut: Anzahl der Zeilen
    Private intDimension2 As Integer 'Attribut: Anzahl der Spalten

    Public Sub New(ByVal intDimension1_Init As Integer, ByVal intDimension2_Init As Integer)
      'Kontruktor für Klasse MatrixCalc

      intDimension1 = intDimension1_Init
      intDimension2 = intDimension2_Init

      ' Upper bounds are counts minus one, so New(2, 3) gives a zero-filled 2×3 array.
      ReDim adblValue(intDimension1 - 1, intDimension2 - 1)

    End Sub

    ''' <summary>
    ''' The array is stored by reference, so later changes made by the caller show in this matrix.
    ''' </summary>
    Public Sub New(ByVal adblValueInit(,) As Double)
      'Kontruktor für Klasse MatrixCalc

      Value = adblValueInit

    End Sub

    ''' <summary>
    ''' Builds a column matrix, so {1, 2, 3} becomes a 3×1 matrix.
    ''' </summary>
    Public Sub New(ByVal adblValueInit() As Double)
      'Kontruktor für Klasse MatrixCalc
      Dim adblMatrix(,) As Double
      Dim intI As Integer

      ReDim adblMatrix(adblValueInit.GetUpperBound(0), 0)
      For intI = 0 To adblValueInit.GetUpperBound(0)
        adblMatrix(intI, 0) = adblValueInit(intI)
      Next

      Value = adblMatrix

    End Sub

    Public ReadOnly Property Dimension1() As Integer
      Get
        Return intDimension1
      End Get
    End Property

    Public ReadOnly Property Dimension2() As Integer
      Get
        Return intDimension2
      End Get
    End Property

    Public Property Value() As Double(,)
      Get
        Return adblValue
      End Get
      Set(newValue As Double(,))
        adblValue = newValue
        ' Sizes come from the bounds. A (1, 2) upper-bounded array gives 2 rows and 3 columns.
        intDimension1 = adblValue.GetUpperBound(0) + 1
        intDimension2 = adblValue.GetUpperBound(1) + 1
      End Set
    End Property

    ''' <summary>
    ''' Works on a copy of the values, so this matrix is left unchanged. Nothing means the matrix is
    ''' not square, is singular (code −2), or raised an exception (code −3).
    ''' </summary>
    Public Function Inverse() As clsMatrix

      Dim adblInverse(,) As Double

      If intDimension1 <> intDimension2 Then
        Return Nothing
      End If

      If invertMatrix_GaussJordan(adblInverse, intDimension1) <> 0 Then
        Return Nothing
      End If

      Return New clsMatrix(adblInverse)

    End Function

    ''' <summary>
    ''' Each result cell is the sum over k of row i of the first matrix times column j of the
    ''' second. A 2×3 matrix times a 3×4 matrix gives a 2×4 result.
    ''' </summary>
    Public Shared Operator *(ByVal oMatrix1 As clsMatrix, ByVal oMatrix2 As clsMatrix) As clsMatrix

      Dim intI, intJ, intK As Integer

      'Zunächst Überprüfen ob Multiplikation möglich
      If oMatrix1.intDimension2 <> oMatrix2.intDimension1 Then
        Return Nothing
      End If

      Dim oMatrix As New clsMatrix(oMatrix1.intDimension1, oMatrix2.intDimension2)

      For intI = 0 To oMatrix1.Dimension1 - 1
        For intJ = 0 To oMatrix2.Dimension2 - 1
          oMatrix.Value(intI, intJ) = 0
          For intK = 0 To oMatrix1.intDimension2 - 1
            oMatrix.Value(intI, intJ) = oMatrix.Value(intI, intJ) + oMatrix1.Value(intI, intK) * oMatrix2.Value(intK, intJ)
          Next 'intK
        Next 'intJ
      Next 'intI

      ' Processes pending Windows Forms messages once per product, so UI event handlers may run
      ' during this call.
      Application.DoEvents()
      Return oMatrix

    End Operator


    ''' <summary>
    ''' Gauss-Jordan elimination with full pivoting, done in place, builds the inverse in the same
    ''' array. It returns 0 on success, −2 when the matrix is singular, and −3 on an exception.
    ''' </summary>
    Private Function invertMatrix_GaussJordan(ByRef adblInverse(,) As Double, ByVal intDimension As Integer) As Integer

      Dim intICol, intIRow As Integer
      Dim intI, intJ, intK, intL, intN As Integer
      Dim dblMax, dblPivinv, dblD As Double

      Try

        ReDim adblInverse(intDimension - 1, intDimension - 1)
        ' Replaces the array from ReDim with a copy of the values, so elimination never touches
        ' adblValue.
        adblInverse = adblValue.Clone

        'Arbeitsvariablen zuweisen
        Dim intIPiv() As Integer
        Dim intIndxR() As Integer
        Dim intIndxC() As Integer

        ReDim intIPiv(intDimension1 - 1)
        ReDim intIndxR(intDimension1 - 1)
        ReDim intIndxC(intDimension1 - 1)

        'Feld für Elemente die schon als Pivot benutzt wurden mit -1 initialisieren
        For intJ = 0 To intDimension - 1
          intIPiv(intJ) = -1
        Next intJ

        'Main loop over columns to be reduced
        For intI = 0 To intDimension - 1
          'Initialisation of pivot search
          dblMax = 0

          'Search for pivot element
          For intJ = 0 To intDimension - 1
            ' Only rows and columns not yet used take part in the search.
            If intIPiv(intJ) <> 0 Then
              For intK = 0 To intDimension - 1
                If intIPiv(intK) = -1 Then
                  ' Takes the largest absolute entry, and with >= a later tie wins. If all
                  ' candidates are zero, the last one is taken and the zero-pivot check below
                  ' catches it.
                  If Math.Abs(adblInverse(intJ, intK)) >= dblMax Then
                    dblMax = Math.Abs(adblInverse(intJ, intK))
                    intIRow = intJ
                    intICol = intK
                  End If
                ElseIf (intIPiv(intK) > 0) Then
                  ' A marker above 0 means a column was chosen twice, which only happens for a
                  ' singular matrix.
                  GoTo SingularMatrix
                End If
              Next intK
            End If
          Next intJ

          'We now have the pivot element, so we interchange rows, if needed, 
          'and divede the pivot row by the pivot element 
          intIPiv(intICol) = intIPiv(intICol) + 1
          Application.DoEvents()

          ' Moves the pivot onto the diagonal at (ICol, ICol).
          If intIRow <> intICol Then
            For intL = 0 To intDimension - 1
              SWAP(adblInverse(intIRow, intL), adblInverse(intICol, intL))
            Next intL
          End If

          ' Records each step's swap so the column order can be restored at the end.
          intIndxR(intI) = intIRow
          intIndxC(intI) = intICol

          If (adblInverse(intICol, intICol) = 0) Then
            GoTo SingularMatrix
          End If

          dblPivinv = 1.0# / adblInverse(intICol, intICol)
          ' Setting the diagonal to 1 before scaling leaves 1/pivot there, which is the inverse's
          ' entry for this step.
          adblInverse(intICol, intICol) = 1
          For intL = 0 To intDimension - 1
            adblInverse(intICol, intL) = adblInverse(intICol, intL) * dblPivinv
          Next intL

          'Next, we reduce the rows, except for the pivot one 
          For intN = 0 To intDimension - 1
            If intN <> intICol Then
              dblD = adblInverse(intN, intICol)
              ' Clearing this entry before the subtraction leaves −d·(pivot row) in the column,
              ' again the inverse's value.
              adblInverse(intN, intICol) = 0
              For intL = 0 To intDimension - 1
                adblInverse(intN, intL) = adblInverse(intN, intL) - adblInverse(intICol, intL) * dblD
              Next intL
            End If
          Next intN
        Next intI

        'Finally, we unscramble the solution (Inverse of matrix)
        'by interchanging columns acording to the stored information.
        For intL = intDimension - 1 To 0 Step -1
          ' Row swaps of the input show up as column swaps of the inverse, so they are undone in
          ' reverse order.
          If intIndxR(intL) <> intIndxC(intL) Then
            For intK = 0 To intDimension - 1
              SWAP(adblInverse(intK, intIndxR(intL)), adblInverse(intK, intIndxC(intL)))
            Next intK
          End If
        Next intL

        invertMatrix_GaussJordan = 0 'Funktion war erfolgreich

      Catch ex As Exception

        RaiseEvent MatrixCalc_Error("invertMatrix_HaussJordan", ex.ToString)
        invertMatrix_GaussJordan = -3  'Fehler bei der Berechnung

      End Try

      ' Skips the SingularMatrix label on both the success path and the exception path.
      Exit Function

SingularMatrix:
      ' Reached only through GoTo, from the pivot search or from a zero pivot.
      RaiseEvent MatrixCalc_Error("invertMatrix_HaussJordan", "Die Matrix ist singulär!")
      Return -2  'Fehler: Matrix singulär
    End Function

    ''' <summary>
    ''' Array elements passed ByRef are swapped in place inside the caller's array.
    ''' </summary>
    Private Sub SWAP(ByRef a As Double, ByRef b As Double)

      'Die Werte in a und b werden ausgetauscht

      Dim dblSwap As Double

      dblSwap = a : a = b : b = dblSwap

    End Sub

  End Class

  ''' <summary>
  ''' Wraps a one-dimensional Double array whose Dimension is its length.
  ''' </summary>
  Public Class clsVektor

    Public adblValue() As Double 'Vektor

    Private intDimension As Integer

    Public Sub New(ByVal intDimension_Init As Integer)
      'Kontruktor für Klasse MatrixCalc

      intDimension = intDimension_Init

      ReDim adblValue(intDimension - 1)

    End Sub

    ''' <summary>
    ''' The array is stored by reference, as in the matrix constructor.
    ''' </summary>
    Public Sub New(ByVal adblValueInit() As Double)
      'Kontruktor für Klasse MatrixCalc

      Value = adblValueInit

    End Sub

    Public ReadOnly Property Dimension() As Integer
      Get
        Return intDimension
      End Get
    End Property

    Public Sub Init(ByVal dblInitValue As Double)
      'Initialisiererfunktion
      Dim intI As Integer

      For intI = 0 To intDimension - 1
        adblValue(intI) = dblInitValue
      Next intI

    End Sub

    Public Property Value() As Double()
      Get
        Return adblValue
      End Get
      Set(newValue As Double())
        adblValue = newValue
        intDimension = adblValue.GetUpperBound(0) + 1
      End Set
    End Property

    ''' <summary>
    ''' The result has one entry per matrix row, and each entry is the dot product of that row with
    ''' the vector. The vector must not be longer than the matrix has columns. For example,
    ''' [[1,2],[3,4]] times [1,1] gives [3,7].
    ''' </summary>
    Public Shared Operator *(ByVal oMatrix As clsMatrix, ByVal oVektor As clsVektor) As clsVektor
      'Multiplikation einer Matrix mit einem Vektor
      'Gibt einen Vektor zurück der das Ergebnis dieser Multiplikation ist

      Dim intI, intK As Integer

      Dim oVektorNeu As New clsVektor(oMatrix.Dimension1)

      For intI = 0 To oMatrix.Dimension1 - 1
        oVektorNeu.Value(intI) = 0
        For intK = 0 To oVektor.Dimension - 1
          oVektorNeu.Value(intI) += oMatrix.Value(intI, intK) * oVektor.Value(intK)
        Next intK
      Next intI

      Return oVektorNeu

    End Operator

  End Class

End Class
