''' <summary>
''' The AutoCAD colour palette. Form7_Load writes its rows; row r is AutoCAD colour r + 1.
''' ColourTarget says whose colour is picked: 1 points, 2 point names, 3 heights.
''' </summary>
Public Class Form23
    Public ColourTarget As Integer

    ''' <summary>
    ''' Each row is painted in the colour that its red, green and blue cells give.
    ''' </summary>
    Private Sub cl_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles cl.CellFormatting
        With cl.Rows(e.RowIndex)
            e.CellStyle.BackColor = Color.FromArgb(.Cells(0).Value, .Cells(1).Value, .Cells(2).Value)
            e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
        End With
    End Sub

    Private Sub cl_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles cl.CellClick
        If e.RowIndex < 0 Then Exit Sub
        If ColourTarget = 1 Then
            cl1 = e.RowIndex + 1
            byl1 = False
        ElseIf ColourTarget = 2 Then
            cl2 = e.RowIndex + 1
            byl2 = False
        ElseIf ColourTarget = 3 Then
            cl3 = e.RowIndex + 1
            byl3 = False
        End If
        Hide()
    End Sub

    ''' <summary>
    ''' ByLayer: Button3_Click then leaves the colour to the layer.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ColourTarget = 1 Then
            byl1 = True
        ElseIf ColourTarget = 2 Then
            byl2 = True
        ElseIf ColourTarget = 3 Then
            byl3 = True
        End If
        Hide()
    End Sub

    ''' <summary>
    ''' Closing only hides the form, so that the palette Form7_Load wrote is there at the next opening.
    ''' </summary>
    Private Sub Form23_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub
End Class
