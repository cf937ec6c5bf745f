Imports System.Drawing.Printing
Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    Private lPageNo As String 'holds the total number of pages to print
    Private oStringFormat As StringFormat 'holds the string format details for each cell
    Private oStringFormatComboBox As StringFormat 'holds the string format for a combo box editing control
    Private oButton As Button 'the button control
    Private oCheckbox As CheckBox 'the checkbox control
    Private oComboBox As ComboBox 'the combo box control
    Private nTotalWidth As Int16 'holds the total width of the Datagrid columns 
    ''' <summary>
    ''' Carries across PrintPage calls so each page resumes at the next unprinted row. As an Int16,
    ''' going past 32767 raises an OverflowException.
    ''' </summary>
    Private nRowPos As Int16 'the current row counter
    Private NewPage As Boolean 'when a new page is started
    ''' <summary>
    ''' Must be 1 when printing starts, or the column layout is never built and the lookups by cell
    ''' index fail.
    ''' </summary>
    Private nPageNo As Int16 'the page number being printed
    Private Header As String 'holds the Header details
    Private Header2 As String 'holds the Details of the header

    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    Public Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Static oColumnLefts As New ArrayList 'holds the left positions for each column
        Static oColumnWidths As New ArrayList 'holds the width of each column
        Static oColumnTypes As New ArrayList 'holds the data grid view cell types
        Static nCellHeight As Int16 'holds the cell height

        Dim oColumn As DataGridViewColumn 'the column being printed
        Dim oRow As DataGridViewRow 'the current row
        Dim nTopOffset As Int16 'the starting top pos
        Dim nLeftOffset As Int16 'the starting left pos
        Dim nCellWidth As Int16 'the cell width
        Dim sText As String 'holds the output text
        Dim nRowsPerPage As Int16 'the number of rows that can be printed per page
        Dim oCell As DataGridViewCell 'holds the currnet cell being printed
        Dim oBitmap As Bitmap 'holds the bitmpa value in the cell
        Dim oCheckBoxBitmap As Bitmap 'holds the checkbox editing control's image
        Dim oComboBoxBitmap As Bitmap 'holds the combo box editing control bitmap
        Dim g As Graphics 'the graphics control to draw the checkbox editing control
        Dim nCurCell As Int16 'the current cell counter
        Dim orec As Rectangle 'the imagebounds
        Dim oImageSize As Size  'the imageSize

        With DataGridView2
            nTopOffset = e.MarginBounds.Top 'sets the top offset
            nLeftOffset = e.MarginBounds.Left 'sets the left offset
            ' The static lists keep the lefts, widths and types between PrintPage calls, so the
            ' layout is built only on page one and every later page reuses it. Page one clears
            ' them first, so each print lays the columns out for its own paper and margins.
            If nPageNo = 1 Then 'determines if the first page is being printed
                oColumnLefts.Clear()
                oColumnWidths.Clear()
                oColumnTypes.Clear()
                'this only gets performed for the first page to work out the columns to be printed
                For Each oColumn In .Columns 'loops thru the columsn
                    'workout the width for each column based on how much space it will take up on the paper compared to the amount of space available 
                    nCellWidth = Math.Floor(((oColumn.Width / nTotalWidth) * nTotalWidth) * (e.MarginBounds.Width / nTotalWidth)) 'nTotalwidth is the width of the grid
                    ' nCellHeight is overwritten for every column, so the last column's header
                    ' height becomes the height of every printed row.
                    nCellHeight = e.Graphics.MeasureString(oColumn.HeaderText, (oColumn.InheritedStyle.Font), nCellWidth).Height + 11 '11 is for padding

                    oColumnLefts.Add(nLeftOffset) 'adds the column left to teh collection
                    oColumnWidths.Add(nCellWidth) 'adds the column width to the collection
                    oColumnTypes.Add(oColumn.[GetType]()) 'adds the column type
                    nLeftOffset += nCellWidth 'increments the left offset
                Next
            End If

            'loops thru the rows
            Do While nRowPos < (.Rows.Count - 1)
                ' The loop stops one short of Rows.Count, so the last grid row is never printed.
                oRow = .Rows(nRowPos) 'gets the current row

                ' The page is checked before the row is drawn. nRowPos is not advanced on exit, so
                ' this row starts the next page.
                If nTopOffset + nCellHeight >= e.MarginBounds.Height + e.MarginBounds.Top Then 'detects if we have run out of page
                    ' nRowsPerPage is local, so it counts only the rows drawn on this page.
                    DrawFooter(e, nRowsPerPage) 'draws the footer
                    NewPage = True 'sets up for a new page
                    nPageNo += 1 'increases the page count
                    e.HasMorePages = True 'more pages to go
                    Exit Sub 'ends this page
                Else

                    ' Titles and column headers are drawn only while NewPage is set. An overflow
                    ' sets it, so every new page begins with them.
                    If NewPage Then
                        'draws the headers when a fresh page is prrepared

                        e.Graphics.DrawString(Header, New Font(DataGridView2.Font, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(Header, DataGridView1.Font, e.MarginBounds.Width).Width) / 2, e.MarginBounds.Top - 17 - e.Graphics.MeasureString(Header, New Font(DataGridView2.Font, FontStyle.Bold), e.MarginBounds.Width).Height - 13)
                        ' This is drawn 22 units lower than Header, since the offsets are +5 and
                        ' -17 against the same measured height.
                        e.Graphics.DrawString(Header2, New Font(DataGridView2.Font, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(Header2, DataGridView1.Font, e.MarginBounds.Width).Width) / 2, e.MarginBounds.Top + 5 - e.Graphics.MeasureString(Header, New Font(DataGridView2.Font, FontStyle.Bold), e.MarginBounds.Width).Height - 13)
                        ' The titles sit above the top margin. The header row starts at the margin
                        ' itself.
                        nTopOffset = e.MarginBounds.Top 'sets the top position to the top margin

                        nCurCell = 0
                        'draws the column headers
                        For Each oColumn In .Columns 'loops thru the columns
                            e.Graphics.FillRectangle(New SolidBrush(Drawing.Color.LightGray), New Rectangle(oColumnLefts(nCurCell), nTopOffset, oColumnWidths(nCurCell), nCellHeight)) 'draws the background color for the header
                            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(oColumnLefts(nCurCell), nTopOffset, oColumnWidths(nCurCell), nCellHeight)) 'draws the header border
                            e.Graphics.DrawString(oColumn.HeaderText, oColumn.InheritedStyle.Font, New SolidBrush(oColumn.InheritedStyle.ForeColor), New RectangleF(oColumnLefts(nCurCell), nTopOffset, oColumnWidths(nCurCell), nCellHeight), oStringFormat) 'draws theheader text
                            nCurCell += 1
                        Next
                        NewPage = False
                    End If

                    ' The offset moves down before the cells are drawn, so the first data row sits
                    ' just below the header row.
                    nTopOffset += nCellHeight 'increases the top offset
                    nCurCell = 0
                    'loops thru the cells in the row
                    For Each oCell In oRow.Cells
                        ' A cell with no value prints as empty text.
                        If oCell.Value IsNot Nothing Then
                            sText = oCell.Value.ToString() 'gets the cell text
                        Else
                            sText = ""
                        End If


                        ' Column types are matched exactly, so a derived column type falls through
                        ' every branch and gets only its border.
                        If oColumnTypes(nCurCell) Is GetType(DataGridViewTextBoxColumn) OrElse oColumnTypes(nCurCell) Is GetType(DataGridViewLinkColumn) Then
                            'for text or link columns just print the text
                            e.Graphics.DrawString(sText, oCell.InheritedStyle.Font, New SolidBrush(oCell.InheritedStyle.ForeColor), New RectangleF(oColumnLefts(nCurCell), nTopOffset, oColumnWidths(nCurCell), nCellHeight), oStringFormat)

                        Else

                            If oColumnTypes(nCurCell) Is GetType(DataGridViewButtonColumn) Then 'for button columns
                                oButton.Text = sText
                                ' One shared button is resized for each cell and rendered to a
                                ' bitmap instead of being placed on the page.
                                oButton.Size = New Size(oColumnWidths(nCurCell), nCellHeight)
                                oBitmap = New Bitmap(oButton.Width, oButton.Height)
                                oButton.DrawToBitmap(oBitmap, New Rectangle(0, 0, oBitmap.Width, oBitmap.Height))
                                e.Graphics.DrawImage(oBitmap, New Point(oColumnLefts(nCurCell), nTopOffset))
                                oBitmap.Dispose()

                            Else
                                If oColumnTypes(nCurCell) Is GetType(DataGridViewCheckBoxColumn) Then 'for checkbox types
                                    ' The fixed 14×14 box is centred in the cell. In an 80×30 cell
                                    ' it lands at (33, 8).
                                    oCheckbox.Size = New Size(14, 14)
                                    oCheckbox.Checked = CBool(oCell.Value) 'sets the state of the checkbox

                                    oCheckBoxBitmap = New Bitmap(oColumnWidths(nCurCell), nCellHeight) 'creates a new bitmap
                                    g = Graphics.FromImage(oCheckBoxBitmap) 'creates the graphics based on the bitmap
                                    g.FillRectangle(Brushes.White, New Rectangle(0, 0, oCheckBoxBitmap.Width, oCheckBoxBitmap.Height)) 'Fills the background
                                    oCheckbox.DrawToBitmap(oCheckBoxBitmap, New Rectangle((oCheckBoxBitmap.Width - oCheckbox.Width) / 2, (oCheckBoxBitmap.Height - oCheckbox.Height) / 2, oCheckbox.Width, oCheckbox.Height)) 'draws the checkbox
                                    e.Graphics.DrawImage(oCheckBoxBitmap, New Point(oColumnLefts(nCurCell), nTopOffset)) 'adds it to the page
                                    g.Dispose()
                                    oCheckBoxBitmap.Dispose()

                                Else

                                    If oColumnTypes(nCurCell) Is GetType(DataGridViewComboBoxColumn) Then 'for combobox types
                                        oComboBox.Size = New Size(oColumnWidths(nCurCell), nCellHeight)
                                        oComboBoxBitmap = New Bitmap(oComboBox.Width, oComboBox.Height)
                                        oComboBox.DrawToBitmap(oComboBoxBitmap, New Rectangle(0, 0, oComboBoxBitmap.Width, oComboBoxBitmap.Height))
                                        e.Graphics.DrawImage(oComboBoxBitmap, New Point(oColumnLefts(nCurCell), nTopOffset))
                                        oComboBoxBitmap.Dispose()
                                        ' The text is inset 1 unit at the left and made 16 units
                                        ' narrower, so it keeps clear of the right end of the
                                        ' drawn combo image.
                                        e.Graphics.DrawString(sText, oCell.InheritedStyle.Font, New SolidBrush(oCell.InheritedStyle.ForeColor), New RectangleF(CInt(oColumnLefts(nCurCell)) + 1, nTopOffset, CInt(oColumnWidths(nCurCell)) - 16, nCellHeight), oStringFormatComboBox)
                                    Else
                                        If (oColumnTypes(nCurCell) Is GetType(DataGridViewImageColumn)) Then 'for the image cell types
                                            orec = New Rectangle(oColumnLefts(nCurCell), nTopOffset, oColumnWidths(nCurCell), nCellHeight)
                                            If oCell.Value IsNot Nothing Then oImageSize = DirectCast(oCell.Value, Drawing.Image).Size
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        ' Every cell gets a border, whatever its column type.
                        e.Graphics.DrawRectangle(Pens.Black, New Rectangle(oColumnLefts(nCurCell), nTopOffset, oColumnWidths(nCurCell), nCellHeight))
                        'draws the cell borders

                        nCurCell += 1 'increases the current cell co-ordinate
                    Next
                    'increases the row counter
                End If
                nRowPos += 1
                nRowsPerPage += 1 'increases the rows printed per page total
            Loop
            ' On the last page Rows.Count is passed, so when the whole print fits on page one the
            ' page total is 1.
            DrawFooter(e, .Rows.Count) 'draws the footer
            e.HasMorePages = False
        End With
    End Sub

    ''' <summary>
    ''' Sets the state that PrintPage reads, so that every print starts on page one at the first row.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        oStringFormat = New StringFormat
        oStringFormat.LineAlignment = StringAlignment.Center
        oStringFormat.Trimming = StringTrimming.EllipsisCharacter
        oStringFormatComboBox = New StringFormat
        oStringFormatComboBox.LineAlignment = StringAlignment.Center
        oStringFormatComboBox.FormatFlags = StringFormatFlags.NoWrap
        oStringFormatComboBox.Trimming = StringTrimming.EllipsisCharacter
        oButton = New Button
        oCheckbox = New CheckBox
        oComboBox = New ComboBox
        nTotalWidth = 0
        For Each oColumn As DataGridViewColumn In DataGridView2.Columns
            nTotalWidth += oColumn.Width
        Next
        nPageNo = 1
        nRowPos = 0
        NewPage = True
        Header = "SymeNia"
        Header2 = "Επίπεδα του σχεδίου AutoCAD"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Public Sub DrawFooter(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal RowsPerPage As Integer)
        Dim sPageNo As String = nPageNo.ToString() + " από " 'text to show the page being printed

        If nPageNo = 1 Then
            ' The total is worked out only on page one and reused afterwards. For example, 95 rows
            ' at 40 per page gives Ceiling(2.375) = 3.
            lPageNo = Math.Ceiling(DataGridView2.Rows.Count() / RowsPerPage).ToString() 'sets this to the total number of pages
            sPageNo += lPageNo
        Else
            sPageNo += lPageNo
        End If
        Dim Ste As String = ""
        'draws the footer left and right values
        e.Graphics.DrawString(Now.ToLongDateString(), DataGridView2.Font, Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(Now.ToLongDateString(), DataGridView1.Font, e.MarginBounds.Width).Width), e.MarginBounds.Top + e.MarginBounds.Height + 20)
        e.Graphics.DrawString(Ste, DataGridView2.Font, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top + e.MarginBounds.Height + 20)
        ' The page text is centred 31 units below the margin, under the date line.
        e.Graphics.DrawString(sPageNo, DataGridView2.Font, Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(sPageNo, DataGridView1.Font, e.MarginBounds.Width).Width) / 2, e.MarginBounds.Top + e.MarginBounds.Height + 31)
    End Sub

    Private Sub DataGridView1_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles DataGridView1.DragEnter
        ' Only file drops get an effect. Any other data keeps the default effect.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub


    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim msg As MsgBoxResult = MsgBox("Σίγουρα θέλετε να διαγράψετε τα δεδομένα;", MsgBoxStyle.YesNo, "Raport")

        If msg = MsgBoxResult.Yes Then
            ' Only DataGridView1 is cleared. The rows in DataGridView2 stay.
            DataGridView1.Rows.Clear()
        End If
    End Sub

    Private Sub Button6_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.MouseHover
        Static oToolTip As New ToolTip
        oToolTip.SetToolTip(Button6, "Διαγραφή Σημείων")
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' ColourTarget is set before Show, so Form23 sees 3 when it opens. Button11 and Button10
        ' pass 1 and 2.
        Form23.ColourTarget = 3
        Form23.Show()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The match is on the exact text. "--custom--" empties all three boxes for typing, and any
        ' other entry puts the same name in all three layer boxes.
        If ComboBox1.Text = "--Default Layer--" Then
            TextBox1.Text = "Σημεία Αποτύπωσης"

            TextBox2.Text = "Όνομα Σημείων Αποτύπωσης"

            TextBox3.Text = "Υψόμετρα Σημείων Αποτύπωσης"
        ElseIf ComboBox1.Text = "--custom--" Then

            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""

        Else
            TextBox1.Text = ComboBox1.Text

            TextBox2.Text = ComboBox1.Text

            TextBox3.Text = ComboBox1.Text

        End If

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Form23.ColourTarget = 1
        Form23.Show()
    End Sub

    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Form23.ColourTarget = 2
        Form23.Show()
    End Sub
End Class
