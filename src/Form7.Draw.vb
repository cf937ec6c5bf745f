' Draws the ticked survey points of DataGridView1 into the active AutoCAD drawing as point
' objects, each with a name label and an elevation label. The click handler first prepares the
' drawing. It adds three layers, sets PDMODE from the marker radio buttons, and sets PDSIZE and a
' text height from the scale chosen in ComboBox2. It then walks the grid rows in order, reading
' the tick from column 0, the name from column 1, X and Y from columns 2 and 3 and the elevation
' from column 4. For each ticked row it draws either a flat point at z = 0 or a point raised to
' its elevation. Colours come from byl1–byl3 and cl1–cl3, layers from ComboBox1 and the three text
' boxes, and a progress bar and a final count report on the work.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Partial Public Class Form7

    ''' <summary>
    ''' Every AutoCAD call goes through late binding on Object variables, so a misspelled member
    ''' name only shows up as an error at run time.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Δήλωση μεταβλητών
        Dim AutoCAD As Object
        Dim acPoint As Object
        Dim Objects As Object
        Dim TickedCount As Integer
        Dim RowIndex As Integer
        Dim DrawnCount As Integer
        Dim acNameText As Object
        Dim x1(2), x2(2) As Double
        Dim layout As Object
        Dim PointSize As Double
        Dim TextHeight As Double
        Dim sPointName As String
        Dim acHeightText As Object
        '
        'Ενεργοποίηση AutoCAD
        AutoCAD = StartAutoCADSession()
        '
        'Εμφάνιση AutpCAD
        With AutoCAD
            .Visible = True
        End With
        '
        'Δημιουργία επαφής με το community του AutoCAD
        Objects = AutoCAD.Activedocument
        'Δημιουργία επιπέδου 1
        layout = Objects.Layers.Add("Σημεία Αποτύπωσης")
        'Δημιουργία επιπέδου 2
        layout = Objects.Layers.Add("Όνομα Σημείων Αποτύπωσης")
        'Δημιουργία επιπέδου 3
        layout = Objects.Layers.Add("Υψόμετρα Σημείων Αποτύπωσης")
        '
        'Το σημείο θα εμφανίζεται με το χαρακτηριστικό που επιλέγει ο χρήστης
        If RadioButton1.Checked Then
            ' The first checked button in this chain decides PDMODE, and if none of the twelve is
            ' checked PDMODE keeps the drawing's current value; PDMODE and PDSIZE are drawing-wide
            ' settings, so they change the look of every point in the drawing, not only the new
            ' ones.
            Objects.SetVariable("PDMODE", 0)
        ElseIf RadioButton2.Checked Then
            Objects.SetVariable("PDMODE", 2)
        ElseIf RadioButton3.Checked Then
            Objects.SetVariable("PDMODE", 32)
        ElseIf RadioButton4.Checked Then
            Objects.SetVariable("PDMODE", 34)
        ElseIf RadioButton5.Checked Then
            Objects.SetVariable("PDMODE", 35)
        ElseIf RadioButton6.Checked Then
            Objects.SetVariable("PDMODE", 64)
        ElseIf RadioButton7.Checked Then
            Objects.SetVariable("PDMODE", 66)
        ElseIf RadioButton8.Checked Then
            Objects.SetVariable("PDMODE", 67)
        ElseIf RadioButton9.Checked Then
            Objects.SetVariable("PDMODE", 96)
        ElseIf RadioButton10.Checked Then
            Objects.SetVariable("PDMODE", 98)
        ElseIf RadioButton11.Checked Then
            Objects.SetVariable("PDMODE", 99)
        ElseIf RadioButton12.Checked Then
            Objects.SetVariable("PDMODE", 100)
        End If
        '
        'Εμφάνιση σημείων με το μέγεθος που επέλεξε ο χρήστης
        If ComboBox2.Text = "100" Then
            ' PointSize mirrors PDSIZE so that the labels can be offset by half the symbol size.
            ' An unlisted scale gets 0.2.
            Objects.SetVariable("pdsize", 0.12)
            PointSize = 0.12
        ElseIf ComboBox2.Text = "200" Then
            Objects.SetVariable("pdsize", 0.24)
            PointSize = 0.24
        ElseIf ComboBox2.Text = "25" Then
            Objects.SetVariable("pdsize", 0.03)
            PointSize = 0.03
        ElseIf ComboBox2.Text = "500" Then
            Objects.SetVariable("pdsize", 0.6)
            PointSize = 0.6
        ElseIf ComboBox2.Text = "1000" Then
            Objects.SetVariable("pdsize", 1.2)
            PointSize = 1.2
        ElseIf ComboBox2.Text = "2000" Then
            Objects.SetVariable("pdsize", 2.4)
            PointSize = 2.4
        ElseIf ComboBox2.Text = "5000" Then
            Objects.SetVariable("pdsize", 6)
            PointSize = 6
        ElseIf ComboBox2.Text = "50000" Then
            Objects.SetVariable("pdsize", 60)
            PointSize = 60
        ElseIf ComboBox2.Text = "50" Then
            Objects.SetVariable("pdsize", 0.06)
            PointSize = 0.06
        Else
            Objects.SetVariable("pdsize", 0.2)
            PointSize = 0.2
        End If
        '
        'Εμφάνιση κειμένου που ταιριάζει στη κλίμακα του σχεδίου
        If ComboBox2.Text = "100" Then
            ' Both lookups grow linearly with the scale denominator: PDSIZE is 0.0012 times it and
            ' the text height is one five-hundredth of it, so 1:50000 gives a 60-unit symbol and
            ' 100-unit text. An unlisted or typed-in scale gets text 0.4, the same as 1:200, while
            ' its symbol size differs.
            TextHeight = 0.2
        ElseIf ComboBox2.Text = "200" Then
            TextHeight = 0.4
        ElseIf ComboBox2.Text = "25" Then
            TextHeight = 0.05
        ElseIf ComboBox2.Text = "500" Then
            TextHeight = 1
        ElseIf ComboBox2.Text = "1000" Then
            TextHeight = 2
        ElseIf ComboBox2.Text = "2000" Then
            TextHeight = 4
        ElseIf ComboBox2.Text = "5000" Then
            TextHeight = 10
        ElseIf ComboBox2.Text = "50000" Then
            TextHeight = 100
        ElseIf ComboBox2.Text = "50" Then
            TextHeight = 0.1
        Else
            TextHeight = 0.4
        End If
        '
        RowIndex = 0
        ' TickedCount is not set here and starts from the Integer default of 0.
        DrawnCount = 0

        'Σύνολο σημείων
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' The comparison is late-bound, so a checkbox cell whose value is not True, including
            ' one never touched, is not counted.
            If row.Cells(0).Value = True Then
                TickedCount = TickedCount + 1
            End If
        Next
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ' The maximum is the number of ticked rows, but the bar advances only when a point is
        ' drawn, so ticked rows with an empty X, or a run with neither RadioButton13 nor
        ' RadioButton14 checked, leave it short of full.
        ProgressBar1.Maximum = TickedCount
        '
        For Each Row As DataGridViewRow In DataGridView1.Rows
            ' This pass writes 0.0 into empty elevation cells of the grid itself, so the user sees
            ' the zeros afterwards; in VB an empty string also compares equal to Nothing, so blank
            ' text cells are filled as well.
            If Row.Cells(4).Value = Nothing Then
                Row.Cells(4).Value = 0.0
            End If
        Next
        'Σχεδίαση σημείων αποτύπωσης
        For Each Row As DataGridViewRow In DataGridView1.Rows
            If Row.Cells(0).Value = True Then
                ' Only the X cell is tested for emptiness; CDbl then converts X and Y using the
                ' current culture's number format.
                If Row.Cells(2).Value <> "" Then
                    x1(0) = CDbl(Row.Cells(2).Value) 'X
                    x1(1) = CDbl(Row.Cells(3).Value) 'Y
                    ' When neither dimension button is checked, ticked rows are passed over
                    ' without drawing, but RowIndex still advances.
                    If RadioButton13.Checked Then '2D
                        '
                        x1(2) = 0 'Τοποθέτηση σε επίπεδο z=0
                        ' The same array x1 is then shifted in place for the labels, which does
                        ' not carry into the next row because X, Y and Z are all reassigned before
                        ' each drawn row uses them.
                        acPoint = Objects.ModelSpace.AddPoint(x1) 'Σχεδίαση δισδιάστατου σημείου
                        '
                        'Τοποθέτηση κειμένου με τον αριθμό του σημείου
                        sPointName = Format(Row.Cells(1).Value, "")
                        ' Labels sit half a symbol to the right of the point. At 1:1000, PointSize is
                        ' 1.2 and TextHeight 2, so the name is at X+0.6. The elevation is at Y−0.6−1.25
                        ' = Y−1.85, with height 1.25.
                        x1(0) = x1(0) + PointSize / 2
                        acNameText = Objects.ModelSpace.AddText(sPointName, x1, TextHeight)
                        '
                        'Τοποθέτηση υψομέτρου σημείου
                        x1(1) = x1(1) - (PointSize / 2) - (TextHeight / 1.6)
                        ' x2 copies the shifted position so the elevation label gets its own
                        ' insertion point, with the same X as the name, half a symbol right of the
                        ' point.
                        x2(0) = x1(0)
                        x2(1) = x1(1)
                        x2(2) = 0
                        ' The elevation is shown with three decimals, so 12.3456 becomes "12.346",
                        ' and the label height is TextHeight/1.6, for example 0.25 at 1:200
                        ' (0.4/1.6).
                        acHeightText = Objects.ModelSpace.AddText(Format(Convert.ToDouble(Row.Cells(4).Value), "0.000"), x2, TextHeight / 1.6)
                        '
                        If byl1 = False Then
                            ' Each colour is set only when the matching byl flag is False;
                            ' otherwise the object keeps the colour it was created with.
                            acPoint.color = cl1
                        End If
                        If byl2 = False Then
                            acNameText.color = cl2
                        End If
                        If byl3 = False Then
                            acHeightText.color = cl3
                        End If
                        '
                        If ComboBox1.Text = "--Default Layer--" Then
                            ' With the default choice the three objects go to the layers added at
                            ' the start; any other ComboBox1 text switches to the names typed in
                            ' TextBox1–TextBox3.
                            acPoint.layer = "Σημεία Αποτύπωσης"
                            acNameText.layer = "Όνομα Σημείων Αποτύπωσης"
                            acHeightText.layer = "Υψόμετρα Σημείων Αποτύπωσης"
                            '
                        Else
                            If TextBox1.Text = "" Then
                                ' A blank name sends the object to layer "0", which every AutoCAD
                                ' drawing has.
                                acPoint.layer = "0"
                            Else
                                ' Layers.Add runs for every drawn point before the assignment, so
                                ' the named layer exists when the object is moved onto it.
                                layout = Objects.Layers.Add(TextBox1.Text)
                                acPoint.layer = TextBox1.Text
                            End If
                            '
                            If TextBox2.Text = "" Then
                                acNameText.layer = "0"
                            Else
                                layout = Objects.Layers.Add(TextBox2.Text)
                                acNameText.layer = TextBox2.Text
                            End If
                            '
                            If TextBox3.Text = "" Then
                                acHeightText.layer = "0"
                            Else
                                layout = Objects.Layers.Add(TextBox3.Text)
                                acHeightText.layer = TextBox3.Text
                            End If
                        End If
                        ProgressBar1.Value += 1
                        DrawnCount = DrawnCount + 1 'the drawn points, which the final message reports
                    ElseIf RadioButton14.Checked Then
                        '
                        'Άν δεν έχουμε υψόμετρο το αντικαθιστούμε με το αριθμό 0,0
                        If DataGridView1.Item(4, RowIndex).Value = Nothing Then
                            x1(2) = 0.0
                        Else
                            ' The elevation becomes the point's Z, so in this branch the point
                            ' itself sits at its height, while x3 and x4 keep both labels at z =
                            ' 0.
                            x1(2) = DataGridView1.Item(4, RowIndex).Value
                        End If
                        'Σχεδίαση τρισδιάστατου σημείου
                        Dim x3(2), x4(2) As Double
                        acPoint = Objects.ModelSpace.AddPoint(x1)
                        sPointName = Format(DataGridView1.Item(1, RowIndex).Value, "")
                        x1(0) = x1(0) + (PointSize / 2)
                        x3(0) = x1(0)
                        x3(1) = x1(1)
                        x3(2) = 0
                        acNameText = Objects.ModelSpace.AddText(sPointName, x3, TextHeight)
                        x1(1) = x1(1) - (PointSize / 2) - (TextHeight / 1.6)
                        x4(0) = x1(0)
                        x4(1) = x1(1)
                        x4(2) = 0
                        ' The label prints x1(2), the value already used as the point's Z, so the
                        ' text and the point's height agree.
                        acHeightText = Objects.ModelSpace.AddText(Format(x1(2), "0.000"), x4, TextHeight / 1.6)

                        '
                        'Αλλαγή χαρακτηριστικών του σημείου
                        If byl1 = False Then
                            acPoint.color = cl1
                        End If
                        If byl2 = False Then
                            acNameText.color = cl2
                        End If
                        If byl3 = False Then
                            acHeightText.color = cl3
                        End If
                        '
                        'Μεταφορά του σημείου στο καθορισμένο επίπεδο από το χρήστη
                        If ComboBox1.Text = "--Default Layer--" Then
                            acPoint.layer = "Σημεία Αποτύπωσης"
                            acNameText.layer = "Όνομα Σημείων Αποτύπωσης"
                            acHeightText.layer = "Υψόμετρα Σημείων Αποτύπωσης"
                            '
                        Else
                            If TextBox1.Text = "" Then
                                acPoint.layer = "0"
                            Else
                                layout = Objects.Layers.Add(TextBox1.Text)
                                acPoint.layer = TextBox1.Text
                            End If
                            '
                            If TextBox2.Text = "" Then
                                acNameText.layer = "0"
                            Else
                                layout = Objects.Layers.Add(TextBox2.Text)
                                acNameText.layer = TextBox2.Text
                            End If
                            '
                            If TextBox3.Text = "" Then
                                acHeightText.layer = "0"
                            Else
                                layout = Objects.Layers.Add(TextBox3.Text)
                                acHeightText.layer = TextBox3.Text
                            End If
                        End If
                        ProgressBar1.Value += 1
                        DrawnCount = DrawnCount + 1 'the drawn points, which the final message reports
                    End If
                End If
            End If
            ' RowIndex must grow for every row, ticked or not, so that DataGridView1.Item(…,
            ' RowIndex) in the 3D branch reads the same row as Row.
            RowIndex = RowIndex + 1
        Next
        ' After the loop the running AutoCAD instance is fetched again by its ProgID; the message
        ' and zoom follow only when Err.Number is zero. The trailing space in "_zoom _e " acts as
        ' Enter on the command line, and the underscores select the English command names.
        AutoCAD = GetObject(, "AutoCAD.Application")
        If Err.Number = 0 Then
            ' The reported number is DrawnCount, which can be smaller than TickedCount when ticked
            ' rows have an empty X.
            MsgBox(DrawnCount & " σημεία σχεδιάστηκαν στο AutoCAD.", MsgBoxStyle.Information, "Raport")
            Objects.sendcommand("_zoom _e ")
        End If
    End Sub
End Class
