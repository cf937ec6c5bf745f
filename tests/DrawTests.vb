''' <summary>
''' Each test fills DataGridView1 rows (tick, name, X, Y, height), clicks Button3 through Ui.Draw
''' and inspects what the drawing recorded. A ticked row with an X yields three model-space entities
''' in order: point, name text and height text, on three layers coloured 2, 3 and 130. At scale 200,
''' PDSIZE is 0.24, the name is 0.4 high and sits 0.12 right of X, and the height is 0.25 high and
''' sits 0.12 + 0.25 below Y. Scale 1000 gives five times these sizes, while the unlisted 300 falls
''' back to 0.2 and 0.4. Z is used only with RadioButton14, and heights print with three decimals.
''' ProgressBar1 counts the points drawn, and one zoom command follows.
''' </summary>
Public Class DrawTests
    <Fact>
    Public Sub Button3_draws_the_ticked_points_with_names_and_heights()
        Dim form As Form7 = Ui.Start()
        form.DataGridView1.Rows.Add(True, "P1", "100.5", "200", "12.25")
        form.DataGridView1.Rows.Add(True, "P2", "110", "210", "13")
        Assert.Equal("2 σημεία σχεδιάστηκαν στο AutoCAD.", Ui.Draw(form))
        Assert.Equal(32, Drawing.Variables("PDMODE"))
        Assert.Equal(0.24, Drawing.Variables("PDSIZE"))
        Assert.Equal(6, Drawing.ModelSpace.Count)
        Dim point As AutoCAD.Entity = Drawing.ModelSpace(0)
        Assert.Equal({100.5, 200, 0}, point.Position)
        Assert.Equal({2, "Σημεία Αποτύπωσης"}, {point.Color, point.Layer})
        Dim name As AutoCAD.Entity = Drawing.ModelSpace(1)
        Assert.Equal({"P1", "0.4"}, {name.Text, CStr(name.Height)})
        Assert.Equal({100.62, 200, 0}, name.Position)
        Assert.Equal({3, "Όνομα Σημείων Αποτύπωσης"}, {name.Color, name.Layer})
        Dim height As AutoCAD.Entity = Drawing.ModelSpace(2)
        Assert.Equal({"12.250", 0.25}, {height.Text, height.Height})
        Assert.Equal(200 - 0.12 - 0.25, height.Position(1), 9)
        Assert.Equal({130, "Υψόμετρα Σημείων Αποτύπωσης"}, {height.Color, height.Layer})
        Assert.Equal(2, form.ProgressBar1.Value)
        Assert.Equal({"_zoom _e "}, Drawing.Commands)
        form.Close()
    End Sub

    <Fact>
    Public Sub The_3D_choice_gives_the_point_its_Z_and_a_blank_Z_is_0()
        Dim form As Form7 = Ui.Start()
        form.RadioButton14.Checked = True
        form.DataGridView1.Rows.Add(True, "P1", "100", "200", "12.5")
        form.DataGridView1.Rows.Add(True, "P2", "110", "210")
        Ui.Draw(form)
        Assert.Equal({100, 200, 12.5}, Drawing.ModelSpace(0).Position)
        Assert.Equal(0, Drawing.ModelSpace(1).Position(2))
        Assert.Equal("12.500", Drawing.ModelSpace(2).Text)
        Assert.Equal({110, 210, 0}, Drawing.ModelSpace(3).Position)
        Assert.Equal("0.000", Drawing.ModelSpace(5).Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub A_listed_scale_sets_its_sizes_and_an_unlisted_one_falls_back()
        Dim form As Form7 = Ui.Start()
        form.DataGridView1.Rows.Add(True, "P1", "100", "200", "1")
        form.ComboBox2.Text = "1000"
        Ui.Draw(form)
        Assert.Equal({1.2, 2.0, 100.6}, {Drawing.Variables("PDSIZE"), Drawing.ModelSpace(1).Height, Drawing.ModelSpace(1).Position(0)})
        form.ComboBox2.Text = "300"
        Ui.Draw(form)
        Assert.Equal({0.2, 0.4}, {Drawing.Variables("PDSIZE"), Drawing.ModelSpace(4).Height})
        form.Close()
    End Sub

    <Fact>
    Public Sub A_ticked_row_with_a_blank_X_and_an_unticked_row_are_neither_drawn_nor_counted()
        Dim form As Form7 = Ui.Start()
        form.DataGridView1.Rows.Add(True, "P1", "", "200", "1")
        form.DataGridView1.Rows.Add(False, "P2", "110", "210", "2")
        form.DataGridView1.Rows.Add(True, "P3", "120", "220", "3")
        Assert.Equal("1 σημεία σχεδιάστηκαν στο AutoCAD.", Ui.Draw(form))
        Assert.Equal({"P3"}, Drawing.ModelSpace.Where(Function(item) item.Height = 0.4).Select(Function(item) item.Text))
        Assert.Equal(1, form.ProgressBar1.Value)
        form.Close()
    End Sub

    <Fact>
    Public Sub POINTSTYLE_sets_the_checked_style_in_the_drawing()
        Dim form As Form7 = Ui.Start()
        form.RadioButton9.Checked = True
        form.POINTSTYLE()
        Assert.Equal(96, Drawing.Variables("PDMODE"))
        form.Close()
    End Sub
End Class
