Imports System.IO

''' <summary>
''' Each import writes the text to a temporary file and sets the format in ComboBox3. It then
''' answers Button5's file dialog with that path and returns the last message-box text, which is the
''' import report.
''' </summary>
Public Class ImportTests
    Private Shared Function Import(ByVal form As Form7, ByVal format As String, ByVal text As String) As String
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, text)
        form.ComboBox3.Text = format
        ' The answer must be queued before the click, because PerformClick blocks inside the modal
        ' dialog until the timer fills it in.
        Ui.Answer(file, DialogResult.OK)
        form.Button5.PerformClick()
        Return Ui.Said.Last()
    End Function

    Private Shared Function Row(ByVal form As Form7, ByVal index As Integer) As Object()
        ' Columns 1 to 4 hold ID, X, Y and Z; column 0 is the tick box, so it is left out.
        Return Enumerable.Range(1, 4).Select(Function(column) form.DataGridView1(column, index).Value).ToArray()
    End Function

    <Fact>
    Public Sub Button5_imports_a_PointID_X_Y_Z_file_and_reports_the_count()
        Dim form As Form7 = Ui.Start()
        Assert.Equal("Eισήχθησαν 2 σημεία.", Import(form, "PointID,X,Y,Z", "P1,100.5,200,12" & vbCrLf & "P2,110,210,13" & vbCrLf))
        Assert.Equal(2, form.DataGridView1.RowCount)
        Assert.Equal({"P1", "100.5", "200", "12"}, Row(form, 0))
        Assert.Equal({"P2", "110", "210", "13"}, Row(form, 1))
        form.Close()
    End Sub

    <Fact>
    Public Sub Each_format_fills_its_own_columns_and_a_second_import_goes_below_the_first()
        Dim form As Form7 = Ui.Start()
        Import(form, "PointID,X,Y", "P1,1,2")
        Import(form, "X,Y", "3,4")
        Import(form, "X,Y,Z", "5,6,7")
        Assert.Equal(3, form.DataGridView1.RowCount)
        Assert.Equal({"P1", "1", "2", Nothing}, Row(form, 0))
        ' A format without some columns leaves those cells Nothing, and each import appends below
        ' the earlier rows.
        Assert.Equal({Nothing, "3", "4", Nothing}, Row(form, 1))
        Assert.Equal({Nothing, "5", "6", "7"}, Row(form, 2))
        form.Close()
    End Sub

    <Fact>
    Public Sub Points_are_counted_from_the_fields_of_the_whole_file()
        ' The file has 12 fields across its lines. Four per point gives 3 points, three per point
        ' gives 4, two gives 6 and three gives 4, for 3 + 4 + 6 + 4 = 17 rows.
        Dim text As String = "1,2,3,4,5" & vbLf & "6,7,8" & vbLf & "9,10,11,12" & vbLf
        Dim form As Form7 = Ui.Start()
        Assert.Equal("Eισήχθησαν 3 σημεία.", Import(form, "PointID,X,Y,Z", text))
        ' Fields run across line breaks: the second point takes the last field of line one and all
        ' of line two.
        Assert.Equal({"5", "6", "7", "8"}, Row(form, 1))
        Assert.Equal("Eισήχθησαν 4 σημεία.", Import(form, "PointID,X,Y", text))
        Assert.Equal("Eισήχθησαν 6 σημεία.", Import(form, "X,Y", text))
        Assert.Equal("Eισήχθησαν 4 σημεία.", Import(form, "X,Y,Z", text))
        Assert.Equal(17, form.DataGridView1.RowCount)
        form.Close()
    End Sub

    <Fact>
    Public Sub A_last_point_with_missing_fields_still_gets_its_row()
        Dim form As Form7 = Ui.Start()
        ' Ten fields at four per point round up to 3 rows; the third row gets P3 and 7 and leaves
        ' Y and Z Nothing. The second file's four fields at three per point give 2 rows, the
        ' second holding only P5.
        Assert.Equal("Eισήχθησαν 3 σημεία.", Import(form, "PointID,X,Y,Z", "P1,1,2,3" & vbLf & "P2,4,5,6" & vbLf & "P3,7" & vbLf))
        Assert.Equal({"P3", "7", Nothing, Nothing}, Row(form, 2))
        Assert.Equal("Eισήχθησαν 2 σημεία.", Import(form, "PointID,X,Y", "P4,8,9" & vbLf & "P5" & vbLf))
        Assert.Equal({"P5", Nothing, Nothing, Nothing}, Row(form, 4))
        form.Close()
    End Sub

    <Fact>
    Public Sub The_checked_delimiter_splits_the_lines()
        Dim form As Form7 = Ui.Start()
        form.RadioButton17.Checked = True
        Import(form, "X,Y", "1;2")
        form.RadioButton18.Checked = True
        Import(form, "X,Y", "3" & vbTab & "4")
        form.RadioButton16.Checked = True
        Import(form, "X,Y", "5 6")
        ' Item i is read from row i \ 2, in column 2 (X) or 3 (Y) depending on i Mod 2. The three
        ' imports used a semicolon, a tab and a space.
        Assert.Equal({"1", "2", "3", "4", "5", "6"}, Enumerable.Range(0, 6).Select(Function(i) form.DataGridView1(2 + i Mod 2, i \ 2).Value))
        form.Close()
    End Sub

    <Fact>
    Public Sub Without_a_format_the_user_is_warned_and_a_cancelled_dialog_adds_nothing()
        Dim form As Form7 = Ui.Start()
        Ui.Answer(DialogResult.OK)
        form.Button5.PerformClick()
        ' The placeholder format triggers this warning before any dialog opens, so the single
        ' answer goes to the message box.
        Assert.Equal({"Παρακαλώ επιλέξτε τη μορφή του αρχείου που θα εισάγετε." & vbCrLf}, Ui.Said)
        form.ComboBox3.Text = "PointID,X,Y,Z"
        ' A Nothing answer cancels the file dialog, so no report is shown and no rows are added.
        Ui.Answer(New Object() {Nothing})
        form.Button5.PerformClick()
        Assert.Equal(1, Ui.Said.Count)
        Assert.Equal(0, form.DataGridView1.RowCount)
        form.Close()
    End Sub

    <Fact>
    Public Sub Button6_clears_the_points_after_Yes_and_keeps_them_after_No()
        Dim form As Form7 = Ui.Start()
        form.DataGridView1.Rows.Add(True, "P1", "1", "2", "3")
        ' No keeps the rows; only Yes to the confirmation empties the grid.
        Ui.Answer(DialogResult.No)
        form.Button6.PerformClick()
        Assert.Equal(1, form.DataGridView1.RowCount)
        Ui.Answer(DialogResult.Yes)
        form.Button6.PerformClick()
        Assert.Equal("Σίγουρα θέλετε να διαγράψετε τα δεδομένα;", Ui.Said.Last())
        Assert.Equal(0, form.DataGridView1.RowCount)
        form.Close()
    End Sub
End Class
