''' <summary>
''' Checks the state of Form7 and the palette right after Ui.Start: scale 200, the placeholder
''' texts, three checked radio buttons and the three default layer names with colours 2, 3 and 130.
''' It also checks that byl1 to byl3 are all False and that the palette has 255 rows, with row 4
''' holding 0, 0, 255.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Form7_opens_with_its_defaults_and_the_palette()
        Dim form As Form7 = Ui.Start()
        Assert.Equal("200", form.ComboBox2.Text)
        Assert.Equal("--Default Layer--", form.ComboBox1.Text)
        Assert.Equal("--Μορφή Αρχείου--", form.ComboBox3.Text)
        Assert.True(form.RadioButton3.Checked)
        Assert.True(form.RadioButton15.Checked)
        Assert.True(form.RadioButton13.Checked)
        Assert.Equal({"Σημεία Αποτύπωσης", "Όνομα Σημείων Αποτύπωσης", "Υψόμετρα Σημείων Αποτύπωσης"}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text})
        Assert.Equal({2, 3, 130}, {cl1, cl2, cl3})
        Assert.False(byl1 Or byl2 Or byl3)
        Assert.Equal(255, Palette.cl.RowCount)
        Assert.Equal({0, 0, 255}, {Palette.cl(0, 4).Value, Palette.cl(1, 4).Value, Palette.cl(2, 4).Value})
        form.Close()
    End Sub
End Class
