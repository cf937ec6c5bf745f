Imports System.Drawing.Printing
Imports System.IO

Public Class PrintTests
    ''' <summary>
    ''' Prints the layer list to a preview and returns each page as PNG bytes.
    ''' </summary>
    Private Shared Function Print(ByVal form As Form7) As Byte()()
        ' The preview controller renders each page to an image instead of a printer, so the page
        ' count and pixels can be checked.
        Dim preview As New PreviewPrintController
        form.PrintDocument1.PrintController = preview
        form.PrintDocument1.Print()
        ' Pages become PNG bytes so that Assert.Equal compares them by content.
        Return preview.GetPreviewPageInfo().Select(
            Function(page)
                Dim png As New MemoryStream
                page.Image.Save(png, System.Drawing.Imaging.ImageFormat.Png)
                Return png.ToArray()
            End Function).ToArray()
    End Function

    <Fact>
    Public Sub A_short_layer_list_prints_on_one_page()
        Dim form As Form7 = Ui.Start()
        form.Button1.PerformClick()
        Assert.Single(Print(form))
        form.Close()
    End Sub

    <Fact>
    Public Sub A_long_list_runs_onto_more_pages_and_a_second_print_gives_the_same()
        Dim form As Form7 = Ui.Start()
        ' Eighty extra layers make the list longer than one page.
        For i As Integer = 1 To 80
            Drawing.Layers.Add("Επίπεδο " & i)
        Next
        form.Button1.PerformClick()
        Dim pages As Byte()() = Print(form)
        Assert.True(pages.Length > 1)
        ' A repeat print must give identical pages, so nothing left over from the first print may
        ' shift the second.
        Assert.Equal(pages, Print(form))
        form.Close()
    End Sub

    <Fact>
    Public Sub A_print_after_the_margins_changed_lays_the_columns_out_anew()
        Dim form As Form7 = Ui.Start()
        form.Button1.PerformClick()
        Print(form)
        ' A print with the old margins comes first; the pages that follow must match a fresh form
        ' printed only with the new margins.
        form.PrintDocument1.DefaultPageSettings.Margins = New Margins(50, 50, 50, 50)
        Dim pages As Byte()() = Print(form)
        form.Close()
        form = Ui.Start()
        form.Button1.PerformClick()
        form.PrintDocument1.DefaultPageSettings.Margins = New Margins(50, 50, 50, 50)
        Assert.Equal(Print(form), pages)
        form.Close()
    End Sub

    <Fact>
    Public Sub Blank_button_combo_and_image_cells_print()
        Dim form As Form7 = Ui.Start()
        ' These column kinds get no text values, and they share Column6's style; the print must
        ' still handle their blank cells.
        form.DataGridView2.Columns.Add(New DataGridViewButtonColumn With {.DefaultCellStyle = form.Column6.DefaultCellStyle})
        form.DataGridView2.Columns.Add(New DataGridViewComboBoxColumn With {.DefaultCellStyle = form.Column6.DefaultCellStyle})
        form.DataGridView2.Columns.Add(New DataGridViewImageColumn With {.DefaultCellStyle = form.Column6.DefaultCellStyle})
        form.Button1.PerformClick()
        Assert.Single(Print(form))
        form.Close()
    End Sub
End Class
