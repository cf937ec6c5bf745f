' Imports delimited coordinate text files into DataGridView1, lists AutoCAD layers and sets the
' AutoCAD point style, all through late-bound automation objects. An import asks for a file,
' counts its points in a first pass with a TextFieldParser, and stores the path and count in the
' form fields filePath and counter. It then calls one of four Fill routines, which read the same
' file again and write its fields into new grid rows. The layout in ComboBox3 sets how many fields
' make one point, and the checked delimiter button sets how lines are split. Both passes must
' apply the same two choices so that the rows added match the rows written.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports Microsoft

Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path of the last chosen file, shared by the counting pass and the Fill routines that read
    ''' it again.
    ''' </summary>
    Dim filePath As String
    ''' <summary>
    ''' Point count from the last counting pass. FillPointIdXYZ, FillPointIdXY, FillXY and FillXYZ
    ''' add this many rows to DataGridView1.
    ''' </summary>
    Dim counter As Integer

    ''' <summary>
    ''' The code below uses these controls. DataGridView1 gets imported points, and DataGridView2
    ''' and ComboBox1 get layer names. ComboBox3 holds the file layout, RadioButton15 to 18 pick the
    ''' delimiter, and RadioButton1 to 12 pick the point style.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Fills DataGridView2 and ComboBox1 with the layer names of the active AutoCAD document. Every
    ''' AutoCAD object is a late-bound Object, so members such as Activedocument and count are
    ''' resolved at run time, and their differing casing does not matter.
    ''' </summary>
    Sub CAD_GetLayers()
        ' Any error, such as a session that cannot start or a layer that cannot be read, jumps to
        ' the label at the end. The method then returns quietly, and any rows and items already
        ' filled stay as they are.
        On Error GoTo EventHandler
        Dim AutoCAD, CurrentDoc, AllLayers As Object
        Dim i As Object
        AutoCAD = StartAutoCADSession()
        AutoCAD.Visible = True
        CurrentDoc = AutoCAD.Activedocument
        AllLayers = CurrentDoc.Layers
        ' Shrinking to one row first discards the rows of an earlier call, and the first layer
        ' name then overwrites the row that is left.
        DataGridView2.RowCount = 1
        ComboBox1.Items.Clear()
        ' Two rows more than there are layers, so 5 layers give 7 rows, and rows 5 and 6 stay
        ' empty.
        DataGridView2.RowCount = AllLayers.count + 2
        ' The two fixed entries come first, so the layer at grid row i is item i + 2 in ComboBox1.
        ComboBox1.Items.Add("--Default Layer--")
        ComboBox1.Items.Add("--custom--")
        For i = 0 To AllLayers.Count - 1
            DataGridView2.Item(0, i).Value = AllLayers.item(i).name
            ' Each item is read back from the cell just written, so both lists hold the same names
            ' in the same order.
            ComboBox1.Items.Add(DataGridView2.Item(0, i).Value)
        Next
EventHandler:

    End Sub

    ''' <summary>
    ''' Reloads the layer lists on each click. Failures end silently inside CAD_GetLayers.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CAD_GetLayers()
    End Sub

    ''' <summary>
    ''' Imports a coordinate file in two passes: the first counts points for the report and for
    ''' sizing the grid, then the matching Fill routine reads the file again into DataGridView1.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Each layout branch repeats the same steps with a different number of fields per point:
        ' four for PointID,X,Y,Z, three for PointID,X,Y and X,Y,Z, and two for X,Y. Only one
        ' branch can run, because ComboBox3.Text holds one value.
        If ComboBox3.Text = "PointID,X,Y,Z" Then
            Dim fd As OpenFileDialog = New OpenFileDialog()
            Dim row As String()
            Dim fieldData As String
            Dim count As Integer
            Dim totalcount As Integer

            fd.Title = "Παρακαλώ επιλέξτε το αρχείο των συντεταγμένων..."
            fd.Filter = "All files (*.*)|*.*|txt files (*.txt)|*.txt"
            fd.FilterIndex = 2
            fd.RestoreDirectory = True

            ' The dialog result is not checked. A cancel leaves FileName empty, and that empty
            ' value overwrites filePath, so no later step can reread the previous file.
            fd.ShowDialog()
            filePath = fd.FileName
            If filePath <> "" Then
                ' counter is reset before reading. If every line is skipped as malformed, the
                ' report shows 0 and the Fill routine adds no rows.
                count = 0
                totalcount = 0
                counter = 0


                Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser
                MyReader = My.Computer.FileSystem.OpenTextFieldParser(filePath)
                ' The first checked button in this order sets the delimiter: comma, semicolon,
                ' tab, then space. Each Fill routine repeats this test so that both passes split
                ' lines alike.
                If RadioButton15.Checked Then
                    MyReader.Delimiters = New String() {","}
                ElseIf RadioButton17.Checked Then
                    MyReader.Delimiters = New String() {";"}
                ElseIf RadioButton18.Checked Then
                    MyReader.Delimiters = New String() {vbTab}
                ElseIf RadioButton16.Checked Then
                    MyReader.Delimiters = New String() {" "}
                End If

                While MyReader.EndOfData = False
                    ' A MalformedLineException from ReadFields is caught inside the loop, so that
                    ' line is skipped and reading goes on with the next line.
                    Try
                        row = MyReader.ReadFields

                        For Each fieldData In row
                            count += 1
                            ' Math.Ceiling rounds up, so a last point with missing fields still
                            ' counts and gets its row in FillPointIdXYZ: 12 or 10 fields give 3 points.
                            ' Fields are counted over the whole file, not per line.
                            totalcount = Math.Ceiling(count / 4)
                        Next
                        ' counter is a form field that FillPointIdXYZ uses to size the grid. It
                        ' starts at 0 for each file and changes when a line is read.
                        counter = totalcount
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    End Try
                End While
                ' The file is closed here before the Fill routine opens it again for the second
                ' pass.
                MyReader.Close()

                ' Shows counter, the number of rows the Fill routine is about to add to
                ' DataGridView1.
                MsgBox("Eισήχθησαν " & counter & " σημεία.", MsgBoxStyle.Information, "Raport")
            End If

            ' This call sits outside the file check, so it also runs after a cancelled dialog.
            ' FillPointIdXYZ tests filePath itself and does nothing in that case.
            FillPointIdXYZ()

        End If
        ' Same steps as the branch above, but with three fields per point. A running remainder
        ' replaces Math.Ceiling, which gives the same rounded-up count.
        If ComboBox3.Text = "PointID,X,Y" Then
            Dim fd As OpenFileDialog = New OpenFileDialog()
            Dim row As String()
            Dim fieldData As String
            Dim count As Integer
            Dim totalcount As Integer

            fd.Title = "Παρακαλώ επιλέξτε το αρχείο των συντεταγμένων..."
            fd.Filter = "All files (*.*)|*.*|txt files (*.txt)|*.txt"
            fd.FilterIndex = 2
            fd.RestoreDirectory = True

            fd.ShowDialog()
            filePath = fd.FileName
            If filePath <> "" Then
                count = 0
                totalcount = 0
                counter = 0


                Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser
                MyReader = My.Computer.FileSystem.OpenTextFieldParser(filePath)
                If RadioButton15.Checked Then
                    MyReader.Delimiters = New String() {","}
                ElseIf RadioButton17.Checked Then
                    MyReader.Delimiters = New String() {";"}
                ElseIf RadioButton18.Checked Then
                    MyReader.Delimiters = New String() {vbTab}
                ElseIf RadioButton16.Checked Then
                    MyReader.Delimiters = New String() {" "}
                End If

                While MyReader.EndOfData = False
                    Try
                        row = MyReader.ReadFields

                        For Each fieldData In row
                            count += 1
                            ' Every third field completes a point, counted across lines. 7 fields
                            ' give 2 points, and the leftover field starts a third.
                            If count = 3 Then
                                count = 0
                                totalcount += 1
                            End If
                        Next
                        ' counter is set again after every line from the complete points so far
                        ' plus one for any partial point. The last line read therefore decides the
                        ' final value, while a skipped malformed line leaves it unchanged.
                        counter = totalcount + If(count > 0, 1, 0)
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    End Try
                End While
                MyReader.Close()

                MsgBox("Eισήχθησαν " & counter & " σημεία.", MsgBoxStyle.Information, "Raport")
            End If

            ' Runs even after a cancelled dialog. It then finds filePath empty and leaves the grid
            ' alone.
            FillPointIdXY()

        End If
        ' Two fields per point. For example, 5 fields give two complete pairs with count left at
        ' 1, so counter becomes 3.
        If ComboBox3.Text = "X,Y" Then
            Dim fd As OpenFileDialog = New OpenFileDialog()
            Dim row As String()
            Dim fieldData As String
            Dim count As Integer
            Dim totalcount As Integer

            fd.Title = "Παρακαλώ επιλέξτε το αρχείο των συντεταγμένων..."
            fd.Filter = "All files (*.*)|*.*|txt files (*.txt)|*.txt"
            fd.FilterIndex = 2
            fd.RestoreDirectory = True

            fd.ShowDialog()
            filePath = fd.FileName
            If filePath <> "" Then
                count = 0
                totalcount = 0
                counter = 0


                Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser
                MyReader = My.Computer.FileSystem.OpenTextFieldParser(filePath)
                If RadioButton15.Checked Then
                    MyReader.Delimiters = New String() {","}
                ElseIf RadioButton17.Checked Then
                    MyReader.Delimiters = New String() {";"}
                ElseIf RadioButton18.Checked Then
                    MyReader.Delimiters = New String() {vbTab}
                ElseIf RadioButton16.Checked Then
                    MyReader.Delimiters = New String() {" "}
                End If

                While MyReader.EndOfData = False
                    Try
                        row = MyReader.ReadFields

                        For Each fieldData In row
                            count += 1
                            If count = 2 Then
                                count = 0
                                totalcount += 1
                            End If
                        Next
                        ' With 4 fields the remainder is 0, so counter is exactly 2 and no partial
                        ' row is added.
                        counter = totalcount + If(count > 0, 1, 0)
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    End Try
                End While
                MyReader.Close()

                MsgBox("Eισήχθησαν " & counter & " σημεία.", MsgBoxStyle.Information, "Raport")
            End If

            FillXY()

        End If
        ' Three fields per point, counted as in the PointID,X,Y branch. Only the Fill routine
        ' differs: FillXYZ writes each field one column further right.
        If ComboBox3.Text = "X,Y,Z" Then
            Dim fd As OpenFileDialog = New OpenFileDialog()
            Dim row As String()
            Dim fieldData As String
            Dim count As Integer
            Dim totalcount As Integer

            fd.Title = "Παρακαλώ επιλέξτε το αρχείο των συντεταγμένων..."
            fd.Filter = "All files (*.*)|*.*|txt files (*.txt)|*.txt"
            fd.FilterIndex = 2
            fd.RestoreDirectory = True

            fd.ShowDialog()
            filePath = fd.FileName
            If filePath <> "" Then
                count = 0
                totalcount = 0
                counter = 0


                Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser
                MyReader = My.Computer.FileSystem.OpenTextFieldParser(filePath)
                If RadioButton15.Checked Then
                    MyReader.Delimiters = New String() {","}
                ElseIf RadioButton17.Checked Then
                    MyReader.Delimiters = New String() {";"}
                ElseIf RadioButton18.Checked Then
                    MyReader.Delimiters = New String() {vbTab}
                ElseIf RadioButton16.Checked Then
                    MyReader.Delimiters = New String() {" "}
                End If

                While MyReader.EndOfData = False
                    Try
                        row = MyReader.ReadFields

                        For Each fieldData In row
                            count += 1
                            If count = 3 Then
                                count = 0
                                totalcount += 1
                            End If
                        Next
                        counter = totalcount + If(count > 0, 1, 0)
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    End Try
                End While
                MyReader.Close()

                MsgBox("Eισήχθησαν " & counter & " σημεία.", MsgBoxStyle.Exclamation, "Raport")
            End If

            FillXYZ()

        End If
        ' Prompts only for empty text or the placeholder. Any other text that matches no layout
        ' does nothing.
        If ComboBox3.Text = "" Or ComboBox3.Text = "--Μορφή Αρχείου--" Then
            MsgBox("Παρακαλώ επιλέξτε τη μορφή του αρχείου που θα εισάγετε." & vbCrLf, MsgBoxStyle.Exclamation, "Raport")

        End If
    End Sub

    ''' <summary>
    ''' Second pass for the PointID,X,Y,Z layout. It appends counter rows and writes the fields in
    ''' file order into columns 1 to 4, moving to the next row after every fourth field whatever the
    ''' line breaks. Column 0 is never written.
    ''' </summary>
    Sub FillPointIdXYZ()

        Dim count As Integer
        Dim totalcount As Integer

        ' count is the target column, starting at 1, and totalcount is the target row.
        count = 1
        ' New rows start at the old RowCount, so earlier imports stay above. With 3 rows already
        ' and counter 2, fields go to rows 3 and 4.
        totalcount = DataGridView1.RowCount
        If filePath <> "" Then
            Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser
            Dim row As String()
            Dim fieldData As String

            MyReader = My.Computer.FileSystem.OpenTextFieldParser(filePath)
            If RadioButton15.Checked Then
                MyReader.Delimiters = New String() {","}
            ElseIf RadioButton17.Checked Then
                MyReader.Delimiters = New String() {";"}
            ElseIf RadioButton18.Checked Then
                MyReader.Delimiters = New String() {vbTab}
            ElseIf RadioButton16.Checked Then
                MyReader.Delimiters = New String() {" "}
            End If

            ' The grid must grow before any write, by the count from the first pass. Both passes
            ' group fields in fours, so with the same file and delimiter the last row written is
            ' the last row added.
            DataGridView1.RowCount = DataGridView1.RowCount + counter
            While MyReader.EndOfData = False
                Try
                    row = MyReader.ReadFields

                    For Each fieldData In row
                        DataGridView1.Item(count, totalcount).Value = fieldData
                        count += 1
                        ' With fields a to f, a to d fill columns 1 to 4 of the first new row.
                        ' Then e and f go to columns 1 and 2 of the next row, which the rounded-up
                        ' counter added.
                        If count = 5 Then
                            count = 1
                            totalcount += 1
                        End If

                    Next
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                End Try
            End While
            MyReader.Close()

        End If
    End Sub

    ''' <summary>
    ''' Second pass for the PointID,X,Y layout, the same as FillPointIdXYZ but with three fields per
    ''' point in columns 1 to 3.
    ''' </summary>
    Sub FillPointIdXY()

        Dim count As Integer

        Dim totalcount As Integer

        count = 1

        totalcount = DataGridView1.RowCount

        If filePath <> "" Then
            Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser
            Dim row As String()
            Dim fieldData As String

            MyReader = My.Computer.FileSystem.OpenTextFieldParser(filePath)
            If RadioButton15.Checked Then
                MyReader.Delimiters = New String() {","}
            ElseIf RadioButton17.Checked Then
                MyReader.Delimiters = New String() {";"}
            ElseIf RadioButton18.Checked Then
                MyReader.Delimiters = New String() {vbTab}
            ElseIf RadioButton16.Checked Then
                MyReader.Delimiters = New String() {" "}
            End If

            DataGridView1.RowCount = DataGridView1.RowCount + counter
            While MyReader.EndOfData = False
                Try
                    row = MyReader.ReadFields

                    For Each fieldData In row
                        DataGridView1.Item(count, totalcount).Value = fieldData
                        count += 1

                        ' Resetting at 4 keeps writes to columns 1, 2 and 3. Seven fields fill two
                        ' rows plus column 1 of a third, matching a counter of 3.
                        If count = 4 Then
                            count = 1
                            totalcount += 1
                        End If

                    Next
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                End Try
            End While
            MyReader.Close()

        End If
    End Sub

    ''' <summary>
    ''' Second pass for the X,Y layout with two fields per point. count still runs from 1, but the
    ''' column written is count + 1, so the fields land in columns 2 and 3, the same columns
    ''' FillPointIdXY uses after its first field.
    ''' </summary>
    Sub FillXY()

        Dim count As Integer

        Dim totalcount As Integer

        count = 1

        totalcount = DataGridView1.RowCount

        If filePath <> "" Then
            Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser
            Dim row As String()
            Dim fieldData As String

            MyReader = My.Computer.FileSystem.OpenTextFieldParser(filePath)
            If RadioButton15.Checked Then
                MyReader.Delimiters = New String() {","}
            ElseIf RadioButton17.Checked Then
                MyReader.Delimiters = New String() {";"}
            ElseIf RadioButton18.Checked Then
                MyReader.Delimiters = New String() {vbTab}
            ElseIf RadioButton16.Checked Then
                MyReader.Delimiters = New String() {" "}
            End If

            DataGridView1.RowCount = DataGridView1.RowCount + counter
            While MyReader.EndOfData = False
                Try
                    row = MyReader.ReadFields

                    For Each fieldData In row
                        ' count 1 writes column 2 and count 2 writes column 3. Then count reaches
                        ' 3 below and resets, moving to the next row.
                        DataGridView1.Item(count + 1, totalcount).Value = fieldData
                        count += 1

                        If count = 3 Then
                            count = 1
                            totalcount += 1
                        End If

                    Next
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                End Try
            End While
            MyReader.Close()

        End If
    End Sub
    ''' <summary>
    ''' Second pass for the X,Y,Z layout with three fields per point. The same count + 1 offset
    ''' writes them into columns 2 to 4, where FillPointIdXYZ puts its last three fields, so both
    ''' layouts line up in the grid.
    ''' </summary>
    Sub FillXYZ()

        Dim count As Integer
        Dim totalcount As Integer


        count = 1


        totalcount = DataGridView1.RowCount


        If filePath <> "" Then
            Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser
            Dim row As String()
            Dim fieldData As String

            MyReader = My.Computer.FileSystem.OpenTextFieldParser(filePath)
            If RadioButton15.Checked Then
                MyReader.Delimiters = New String() {","}
            ElseIf RadioButton17.Checked Then
                MyReader.Delimiters = New String() {";"}
            ElseIf RadioButton18.Checked Then
                MyReader.Delimiters = New String() {vbTab}
            ElseIf RadioButton16.Checked Then
                MyReader.Delimiters = New String() {" "}
            End If

            ' Grows the grid by counter before writing, as in the other Fill routines, so the
            ' field grouping below must match the counting pass.
            DataGridView1.RowCount = DataGridView1.RowCount + counter
            While MyReader.EndOfData = False
                Try
                    row = MyReader.ReadFields

                    For Each fieldData In row
                        DataGridView1.Item(count + 1, totalcount).Value = fieldData
                        count += 1

                        If count = 4 Then
                            count = 1
                            totalcount += 1
                        End If

                    Next

                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                End Try
            End While
            MyReader.Close()

        End If
    End Sub


    ''' <summary>
    ''' Sets the PDMODE system variable of the active AutoCAD document from the first checked button
    ''' among RadioButton1 to 12. If none is checked, the variable keeps its value. There is no
    ''' error handler here, so a failed AutoCAD call goes to the caller.
    ''' </summary>
    Sub POINTSTYLE()

        ' AcApp holds the object returned by ActiveDocument, and SetVariable is called on it
        ' late-bound.
        Dim AcApp = StartAutoCADSession().ActiveDocument
        ' Buttons are tested in order 1 to 12, and the value passed rises with the button number,
        ' from 0 to 100.
        If RadioButton1.Checked = True Then
            AcApp.SetVariable("PDMODE", 0)
        ElseIf RadioButton2.Checked = True Then
            AcApp.SetVariable("PDMODE", 2)
        ElseIf RadioButton3.Checked = True Then
            AcApp.SetVariable("PDMODE", 32)
        ElseIf RadioButton4.Checked = True Then
            AcApp.SetVariable("PDMODE", 34)
        ElseIf RadioButton5.Checked = True Then
            AcApp.SetVariable("PDMODE", 35)
        ElseIf RadioButton6.Checked = True Then
            AcApp.SetVariable("PDMODE", 64)
        ElseIf RadioButton7.Checked = True Then
            AcApp.SetVariable("PDMODE", 66)
        ElseIf RadioButton8.Checked = True Then
            AcApp.SetVariable("PDMODE", 67)
        ElseIf RadioButton9.Checked = True Then
            AcApp.SetVariable("PDMODE", 96)
        ElseIf RadioButton10.Checked = True Then
            AcApp.SetVariable("PDMODE", 98)
        ElseIf RadioButton11.Checked = True Then
            AcApp.SetVariable("PDMODE", 99)
        ElseIf RadioButton12.Checked = True Then
            AcApp.SetVariable("PDMODE", 100)
        End If
    End Sub


End Class
