''' <summary>
''' Shows the strings raised by the clsGPS instance passed to the constructor in txtInput, newest
''' first, and keeps only the first 1000 characters. Closing the form sets the WithEvents field to
''' Nothing, which detaches the GPSString handler.
''' </summary>
Public Class frmProtokoll
    Inherits BelneNix.Form_DK

    Private WithEvents oGPS As clsGPS


    Public Sub New(ByVal oGPSInit As clsGPS)
        MyBase.New()
        InitializeComponent()
        oGPS = oGPSInit
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmProtokoll_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing the WithEvents field unhooks GPSString from this form.
        oGPS = Nothing
    End Sub

    Private Sub oGPS_GPSString(ByVal strString As String) Handles oGPS.GPSString
        Try
            ' Prepending puts each new line on top, so cutting to the first 1000 characters drops
            ' the oldest text. For example, 995 characters plus a 10-character string and CRLF
            ' gives 1007, which is trimmed to 1000.
            txtInput.Text = strString + vbCrLf + txtInput.Text
            If txtInput.Text.Length > 1000 Then
                txtInput.Text = txtInput.Text.Substring(0, 1000)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Set to 0 on cell mouse-up and raised after each cell press.
    ''' </summary>
    Dim intCount As Integer = 0

    Private Sub CellButton_T1_Cell_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByRef intX As Integer, ByRef intY As Integer)
        intCount = 0
    End Sub

    Private Sub CellButton_T1_Cell_Press(ByVal sender As Object, ByRef intX As Integer, ByRef intY As Integer)
        ' The label shows the count before it is raised, so the first press after a reset shows 0.
        Label_DK1.Text = intX.ToString + "  " + intY.ToString + "  " + intCount.ToString
        intCount += 1
    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

    End Sub
End Class
