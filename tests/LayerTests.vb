''' <summary>
''' After a draw, Button1 fills DataGridView2 with the drawing's layers: "0" and then the three
''' layers that the draw created. It fills ComboBox1 with two fixed entries followed by the same
''' names. Choosing entry 0 restores the default names in TextBox1 to TextBox3, entry 1 empties them
''' for custom names, and a layer entry such as "0" puts that layer into all three. The next draw
''' uses the boxes' layers, and the next Button1 click lists any new layer.
''' </summary>
Public Class LayerTests
    <Fact>
    Public Sub The_layer_button_lists_the_drawing_layers_with_those_a_draw_created()
        Dim form As Form7 = Ui.Start()
        form.DataGridView1.Rows.Add(True, "P1", "100", "200", "1")
        Ui.Draw(form)
        form.Button1.PerformClick()
        Dim layers As String() = {"0", "Σημεία Αποτύπωσης", "Όνομα Σημείων Αποτύπωσης", "Υψόμετρα Σημείων Αποτύπωσης"}
        Assert.Equal(layers, Enumerable.Range(0, 4).Select(Function(i) CStr(form.DataGridView2(0, i).Value)))
        Assert.Equal({"--Default Layer--", "--custom--"}.Concat(layers), form.ComboBox1.Items.Cast(Of String))
        form.Close()
    End Sub

    <Fact>
    Public Sub Choosing_a_layer_fills_the_three_boxes_and_the_next_draw_uses_it()
        Dim form As Form7 = Ui.Start()
        form.Button1.PerformClick()
        form.ComboBox1.SelectedIndex = 2
        Assert.Equal({"0", "0", "0"}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text})
        form.ComboBox1.SelectedIndex = 0
        Assert.Equal("Σημεία Αποτύπωσης", form.TextBox1.Text)
        form.ComboBox1.SelectedIndex = 1
        Assert.Equal({"", "", ""}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text})
        form.TextBox1.Text = "Στάσεις"
        form.DataGridView1.Rows.Add(True, "P1", "100", "200", "1")
        Ui.Draw(form)
        Assert.Equal({"Στάσεις", "0", "0"}, Drawing.ModelSpace.Select(Function(item) item.Layer))
        form.Button1.PerformClick()
        Assert.Contains("Στάσεις", form.ComboBox1.Items.Cast(Of String))
        form.Close()
    End Sub
End Class
