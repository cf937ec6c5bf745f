Imports System.Reflection

''' <summary>
''' Each test opens the palette with a Form7 button, picks a row and checks the module-level cl1 to
''' cl3 or the colours of the drawn entities. Palette row r gives colour r + 1: row 4 gives 5, row 0
''' gives 1 and row 6 gives 7.
''' </summary>
Public Class ColourTests
    ''' <summary>
    ''' What a click on a row of the palette raises.
    ''' </summary>
    Private Shared Sub Pick(ByVal row As Integer)
        ' OnCellClick is protected, so reflection calls it on the palette grid for column 0 of the
        ' row. This raises the same event as a click without needing mouse coordinates.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Palette.cl, {New DataGridViewCellEventArgs(0, row)})
    End Sub

    <Fact>
    Public Sub A_colour_picked_from_Button11_colours_the_drawn_points()
        Dim form As Form7 = Ui.Start()
        form.Button11.PerformClick()
        Assert.True(Palette.Visible)
        Pick(4)
        Assert.False(Palette.Visible)
        form.DataGridView1.Rows.Add(True, "P1", "100", "200", "1")
        Ui.Draw(form)
        ' A draw gives each point three entities: the point, its name and its height. Only the
        ' point's colour changes to 5; the name and height keep 3 and 130.
        Assert.Equal({5, 3, 130}, Drawing.ModelSpace.Select(Function(item) item.Color))
        form.Close()
    End Sub

    <Fact>
    Public Sub The_button_that_opened_the_palette_decides_whose_colour_is_set()
        Dim form As Form7 = Ui.Start()
        form.Button10.PerformClick()
        Pick(0)
        ' Button10 sets only the second colour.
        Assert.Equal({2, 1, 130}, {cl1, cl2, cl3})
        form.Button7.PerformClick()
        Pick(6)
        ' Button7 sets only the third colour; the first two keep what they had.
        Assert.Equal({2, 1, 7}, {cl1, cl2, cl3})
        form.Close()
    End Sub

    <Fact>
    Public Sub ByLayer_leaves_the_drawn_colour_to_the_layer_until_a_colour_is_picked()
        Dim form As Form7 = Ui.Start()
        form.Button11.PerformClick()
        Palette.Button1.PerformClick()
        Assert.False(Palette.Visible)
        form.DataGridView1.Rows.Add(True, "P1", "100", "200", "1")
        Ui.Draw(form)
        ' With ByLayer the point is drawn with 256, as the test name says, and no picked colour.
        Assert.Equal(256, Drawing.ModelSpace(0).Color)
        form.Button11.PerformClick()
        Pick(1)
        Ui.Draw(form)
        ' The second draw adds after the first draw's three entities, so index 3 is the new point,
        ' drawn with row 1's colour 2.
        Assert.Equal(2, Drawing.ModelSpace(3).Color)
        form.Close()
    End Sub

    <Fact>
    Public Sub The_palette_is_still_there_after_it_was_closed()
        Dim form As Form7 = Ui.Start()
        form.Button11.PerformClick()
        Dim shown As Form23 = Palette
        shown.Close()
        Application.DoEvents()
        form.Button7.PerformClick()
        ' Closing the palette does not dispose it: Button7 shows the same instance again with its
        ' 255 rows intact.
        Assert.Same(shown, Palette)
        Assert.Equal(255, Palette.cl.RowCount)
        Assert.Equal(255, Palette.cl(0, 0).Value)
        form.Close()
    End Sub
End Class
