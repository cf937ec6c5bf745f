Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the starting choices of the export screen and refills the palette grid on Form23. It
    ''' runs on every load, so a choice made in an earlier opening of the form is overwritten.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The scale goes in as the text 200, not as a number, so code reading ComboBox2 gets a
        ' string. It is set before StartAutoCADSession, so it is already in place if that call
        ' fails.
        ComboBox2.Text = "200"

        ' If this call throws, nothing below it runs. The layer, format, option buttons, layer
        ' names and the Form23 palette would then keep whatever values they had before.
        StartAutoCADSession()

        ' This is a placeholder prompt, not a layer name. If ComboBox1 is a drop-down list,
        ' setting Text only takes effect when an item with exactly this text exists.
        ComboBox1.Text = "--Default Layer--"
        ' This is a prompt for a file format, not a format itself. The same drop-down-list rule as
        ' for ComboBox1 applies.
        ComboBox3.Text = "--Μορφή Αρχείου--"
        ' Select activates the control rather than assigning Checked, unlike the two lines below
        ' it.
        RadioButton3.Select()
        ' With AutoCheck on, checking a radio button unchecks the others in the same container. So
        ' this line and the next only both hold if RadioButton15 and RadioButton13 sit in
        ' different groups.
        RadioButton15.Checked = True
        ' If RadioButton15 and RadioButton13 do share a container, RadioButton13 is the one left
        ' checked. It is assigned last, and checking it unchecks RadioButton15.
        RadioButton13.Checked = True
        ' These are the default layer names for the points, the point names and the point heights,
        ' in that order across TextBox1 to TextBox3.
        TextBox1.Text = "Σημεία Αποτύπωσης"
        TextBox2.Text = "Όνομα Σημείων Αποτύπωσης"
        TextBox3.Text = "Υψόμετρα Σημείων Αποτύπωσης"
        ' Reset on every load, so values chosen in an earlier opening of the form do not carry
        ' over.
        cl1 = 2
        cl2 = 3
        cl3 = 130
        ' Cleared on every load, together with cl1 to cl3 above.
        byl1 = False
        byl2 = False
        byl3 = False
        ' Form23 here is the Visual Basic default instance, created on first access if it does not
        ' exist yet. That means the grid is filled even before that form is shown, and it is
        ' refilled each time this form loads.
        With Form23
            ' Rows 0 to 254 are written below, so RowCount must stay at least 255, or the indexer
            ' throws on the first row past the end. Setting RowCount also fails when the grid is
            ' data-bound. Columns 0 to 2 must already exist, because every write below uses them.
            .cl.RowCount = 255
            ' The indexer takes the column first and the row second. Column 0 holds red, column 1
            ' green and column 2 blue, and one colour is a single row read across all three
            ' columns. For example, row 4 is 0, 0, 255, taken from this block and the two blocks
            ' below. The values are Integer literals, so each cell holds a boxed Integer from 0 to
            ' 255.
            .cl(0, 0).Value = 255
            ' Row 1 becomes 255, 255, 0 once all three blocks have run. Rows 0 to 5 hold only 0 or
            ' 255 and step through the six mixes of one or two full channels: red, red and green,
            ' green, green and blue, blue, then blue and red.
            .cl(0, 1).Value = 255
            .cl(0, 2).Value = 0
            ' Row 3 ends as 0, 255, 255 and row 4 as 0, 0, 255, so red is 0 in rows 2 to 4, where
            ' green or blue leads the mix.
            .cl(0, 3).Value = 0
            .cl(0, 4).Value = 0
            ' Row 5 is 255, 0, 255 and row 6 is 255, 255, 255, so row 6 is the only one of the
            ' first seven rows with every channel full.
            .cl(0, 5).Value = 255
            .cl(0, 6).Value = 255
            ' Rows 6 to 8 hold equal values in all three columns (255, 128 and 192), so they are
            ' greys.
            .cl(0, 7).Value = 128
            .cl(0, 8).Value = 192
            ' From row 9 to row 248 the rows run in groups of ten, each group holding five pairs
            ' that step down in brightness. Changing one colour means changing the same row index
            ' in all three blocks.
            .cl(0, 9).Value = 255
            ' Within each pair the second row lightens the first. Each channel c becomes c plus
            ' half of (m minus c), rounded down, where m is the row's largest channel. For
            ' example, row 9 is 255, 0, 0 and row 10 is 255, 127, 127, while row 21 is 204, 51, 0
            ' and row 22 is 204, 127, 102.
            .cl(0, 10).Value = 255
            .cl(0, 11).Value = 204
            .cl(0, 12).Value = 204
            .cl(0, 13).Value = 153
            .cl(0, 14).Value = 153
            ' The largest channel of the first row in each pair falls 255, 204, 153, 127, 76
            ' across the five pairs of this group, so row 15 is 127, 0, 0 and row 17 is 76, 0, 0.
            .cl(0, 15).Value = 127
            .cl(0, 16).Value = 127
            .cl(0, 17).Value = 76
            .cl(0, 18).Value = 76
            ' Each group is set by its first row. Here green rises to 63, so row 19 is 255, 63, 0.
            ' The first rows of the groups from row 9 to row 49 raise green by about 64 each time,
            ' while red stays full and blue stays 0.
            .cl(0, 19).Value = 255
            .cl(0, 20).Value = 255
            .cl(0, 21).Value = 204
            .cl(0, 22).Value = 204
            .cl(0, 23).Value = 153
            .cl(0, 24).Value = 153
            .cl(0, 25).Value = 127
            .cl(0, 26).Value = 127
            .cl(0, 27).Value = 76
            .cl(0, 28).Value = 76
            ' Row 29 is 255, 127, 0 and row 30 is 255, 191, 127. The pair rule gives 127 plus 64
            ' for green and 0 plus 127 for blue.
            .cl(0, 29).Value = 255
            .cl(0, 30).Value = 255
            .cl(0, 31).Value = 204
            .cl(0, 32).Value = 204
            .cl(0, 33).Value = 153
            .cl(0, 34).Value = 153
            .cl(0, 35).Value = 127
            .cl(0, 36).Value = 127
            .cl(0, 37).Value = 76
            .cl(0, 38).Value = 76
            ' Row 39 is 255, 191, 0. Green also shrinks with each pair, roughly in proportion to
            ' red, so row 41 is 204, 153, 0.
            .cl(0, 39).Value = 255
            .cl(0, 40).Value = 255
            .cl(0, 41).Value = 204
            .cl(0, 42).Value = 204
            .cl(0, 43).Value = 153
            .cl(0, 44).Value = 153
            .cl(0, 45).Value = 127
            .cl(0, 46).Value = 127
            .cl(0, 47).Value = 76
            .cl(0, 48).Value = 76
            ' Row 49 is 255, 255, 0, the same triple as row 1. Looking a colour up by value can
            ' therefore match more than one row, and only the row index tells such entries apart.
            .cl(0, 49).Value = 255
            .cl(0, 50).Value = 255
            .cl(0, 51).Value = 204
            .cl(0, 52).Value = 204
            .cl(0, 53).Value = 152
            .cl(0, 54).Value = 152
            .cl(0, 55).Value = 127
            .cl(0, 56).Value = 127
            .cl(0, 57).Value = 76
            .cl(0, 58).Value = 76
            ' From row 59, green holds the full ramp and red falls instead: row 59 is 191, 255, 0,
            ' row 69 is 127, 255, 0 and row 79 is 63, 255, 0.
            .cl(0, 59).Value = 191
            .cl(0, 60).Value = 223
            .cl(0, 61).Value = 153
            .cl(0, 62).Value = 178
            .cl(0, 63).Value = 114
            .cl(0, 64).Value = 133
            .cl(0, 65).Value = 95
            .cl(0, 66).Value = 111
            .cl(0, 67).Value = 57
            .cl(0, 68).Value = 66
            .cl(0, 69).Value = 127
            .cl(0, 70).Value = 191
            .cl(0, 71).Value = 102
            .cl(0, 72).Value = 153
            .cl(0, 73).Value = 76
            .cl(0, 74).Value = 114
            .cl(0, 75).Value = 63
            .cl(0, 76).Value = 95
            .cl(0, 77).Value = 38
            .cl(0, 78).Value = 57
            ' Row 80 lightens row 79 from 63, 255, 0 to 159, 255, 127. Green: 63 plus half of 192
            ' gives 159. Blue: 0 plus half of 255, rounded down, gives 127.
            .cl(0, 79).Value = 63
            .cl(0, 80).Value = 159
            .cl(0, 81).Value = 51
            .cl(0, 82).Value = 127
            .cl(0, 83).Value = 38
            .cl(0, 84).Value = 95
            .cl(0, 85).Value = 31
            .cl(0, 86).Value = 79
            .cl(0, 87).Value = 19
            .cl(0, 88).Value = 47
            ' Red reaches 0 at row 89, which reads 0, 255, 0. From here to row 178, red only
            ' alternates 0 with half of the pair's largest channel, because in those rows red is
            ' never above either of the other two channels.
            .cl(0, 89).Value = 0
            .cl(0, 90).Value = 127
            .cl(0, 91).Value = 0
            .cl(0, 92).Value = 102
            .cl(0, 93).Value = 0
            .cl(0, 94).Value = 76
            .cl(0, 95).Value = 0
            .cl(0, 96).Value = 63
            .cl(0, 97).Value = 0
            .cl(0, 98).Value = 38
            ' Row 99 is 0, 255, 63. Blue now climbs in steps of about 64 across the first rows at
            ' 99, 109 and 119 while green stays full.
            .cl(0, 99).Value = 0
            .cl(0, 100).Value = 127
            .cl(0, 101).Value = 0
            .cl(0, 102).Value = 102
            .cl(0, 103).Value = 0
            .cl(0, 104).Value = 76
            .cl(0, 105).Value = 0
            .cl(0, 106).Value = 63
            .cl(0, 107).Value = 0
            .cl(0, 108).Value = 38
            .cl(0, 109).Value = 0
            .cl(0, 110).Value = 127
            .cl(0, 111).Value = 0
            .cl(0, 112).Value = 102
            .cl(0, 113).Value = 0
            .cl(0, 114).Value = 76
            .cl(0, 115).Value = 0
            .cl(0, 116).Value = 63
            .cl(0, 117).Value = 0
            .cl(0, 118).Value = 38
            .cl(0, 119).Value = 0
            .cl(0, 120).Value = 127
            .cl(0, 121).Value = 0
            .cl(0, 122).Value = 102
            .cl(0, 123).Value = 0
            .cl(0, 124).Value = 76
            .cl(0, 125).Value = 0
            .cl(0, 126).Value = 63
            .cl(0, 127).Value = 0
            .cl(0, 128).Value = 38
            ' Row 129 is 0, 255, 255, the same triple as row 3. From here blue stays full while
            ' green starts to fall.
            .cl(0, 129).Value = 0
            .cl(0, 130).Value = 127
            .cl(0, 131).Value = 0
            .cl(0, 132).Value = 102
            .cl(0, 133).Value = 0
            .cl(0, 134).Value = 76
            .cl(0, 135).Value = 0
            .cl(0, 136).Value = 63
            .cl(0, 137).Value = 0
            .cl(0, 138).Value = 38
            .cl(0, 139).Value = 0
            .cl(0, 140).Value = 127
            .cl(0, 141).Value = 0
            .cl(0, 142).Value = 102
            .cl(0, 143).Value = 0
            .cl(0, 144).Value = 76
            .cl(0, 145).Value = 0
            .cl(0, 146).Value = 63
            .cl(0, 147).Value = 0
            .cl(0, 148).Value = 38
            .cl(0, 149).Value = 0
            .cl(0, 150).Value = 127
            .cl(0, 151).Value = 0
            .cl(0, 152).Value = 102
            .cl(0, 153).Value = 0
            .cl(0, 154).Value = 76
            .cl(0, 155).Value = 0
            .cl(0, 156).Value = 63
            .cl(0, 157).Value = 0
            .cl(0, 158).Value = 38
            .cl(0, 159).Value = 0
            .cl(0, 160).Value = 127
            .cl(0, 161).Value = 0
            .cl(0, 162).Value = 102
            .cl(0, 163).Value = 0
            .cl(0, 164).Value = 76
            .cl(0, 165).Value = 0
            .cl(0, 166).Value = 63
            .cl(0, 167).Value = 0
            .cl(0, 168).Value = 38
            ' Row 169 is 0, 0, 255, matching row 4, and row 170 lightens it to 127, 127, 255.
            .cl(0, 169).Value = 0
            .cl(0, 170).Value = 127
            .cl(0, 171).Value = 0
            .cl(0, 172).Value = 102
            .cl(0, 173).Value = 0
            .cl(0, 174).Value = 76
            .cl(0, 175).Value = 0
            .cl(0, 176).Value = 63
            .cl(0, 177).Value = 0
            .cl(0, 178).Value = 38
            ' Red climbs again from row 179, in the reverse order of rows 59 to 88. The first rows
            ' at 179, 189 and 199 start at 63, 127 and 191, the same red values as rows 79, 69 and
            ' 59.
            .cl(0, 179).Value = 63
            .cl(0, 180).Value = 159
            .cl(0, 181).Value = 51
            .cl(0, 182).Value = 127
            .cl(0, 183).Value = 38
            .cl(0, 184).Value = 95
            .cl(0, 185).Value = 31
            .cl(0, 186).Value = 79
            .cl(0, 187).Value = 19
            .cl(0, 188).Value = 47
            .cl(0, 189).Value = 127
            .cl(0, 190).Value = 191
            .cl(0, 191).Value = 102
            .cl(0, 192).Value = 153
            .cl(0, 193).Value = 76
            .cl(0, 194).Value = 114
            .cl(0, 195).Value = 63
            .cl(0, 196).Value = 95
            .cl(0, 197).Value = 38
            .cl(0, 198).Value = 57
            .cl(0, 199).Value = 191
            .cl(0, 200).Value = 223
            .cl(0, 201).Value = 153
            .cl(0, 202).Value = 178
            .cl(0, 203).Value = 114
            .cl(0, 204).Value = 133
            .cl(0, 205).Value = 95
            .cl(0, 206).Value = 111
            .cl(0, 207).Value = 57
            .cl(0, 208).Value = 66

            ' Row 209 is 255, 0, 255, matching row 5. Red keeps the full ramp from here to row 248
            ' while blue falls.
            .cl(0, 209).Value = 255
            .cl(0, 210).Value = 255
            .cl(0, 211).Value = 204
            .cl(0, 212).Value = 204
            .cl(0, 213).Value = 152
            .cl(0, 214).Value = 152
            .cl(0, 215).Value = 127
            .cl(0, 216).Value = 127
            .cl(0, 217).Value = 76
            .cl(0, 218).Value = 76

            ' Row 219 is 255, 0, 191, and its lighter partner, row 220, is 255, 127, 223.
            .cl(0, 219).Value = 255
            .cl(0, 220).Value = 255
            .cl(0, 221).Value = 204
            .cl(0, 222).Value = 204
            .cl(0, 223).Value = 152
            .cl(0, 224).Value = 152
            .cl(0, 225).Value = 127
            .cl(0, 226).Value = 127
            .cl(0, 227).Value = 76
            .cl(0, 228).Value = 76

            ' Row 229 is 255, 0, 127, and its lighter partner, row 230, is 255, 127, 191.
            .cl(0, 229).Value = 255
            .cl(0, 230).Value = 255
            .cl(0, 231).Value = 204
            .cl(0, 232).Value = 204
            .cl(0, 233).Value = 152
            .cl(0, 234).Value = 152
            .cl(0, 235).Value = 127
            .cl(0, 236).Value = 127
            .cl(0, 237).Value = 76
            .cl(0, 238).Value = 76

            ' Row 239 is 255, 0, 63. This starts the last group, one step of about 64 in blue
            ' short of row 9's 255, 0, 0, where the run of groups began.
            .cl(0, 239).Value = 255
            .cl(0, 240).Value = 255
            .cl(0, 241).Value = 204
            .cl(0, 242).Value = 204
            .cl(0, 243).Value = 152
            .cl(0, 244).Value = 152
            .cl(0, 245).Value = 127
            .cl(0, 246).Value = 127
            .cl(0, 247).Value = 76
            .cl(0, 248).Value = 76

            ' Rows 249 to 254 are the same in all three columns, giving a grey ramp from 51 up to
            ' 255.
            .cl(0, 249).Value = 51
            ' The grey ramp rises in steps of 40 or 41: 51, 91, 132, 173, 214, 255.
            .cl(0, 250).Value = 91
            .cl(0, 251).Value = 132
            .cl(0, 252).Value = 173
            .cl(0, 253).Value = 214
            ' Row 254 ends as 255, 255, 255, the same triple as row 6. It is the 255th row, the
            ' highest index the RowCount set above allows.
            .cl(0, 254).Value = 255

            ' Green values, in the same row order as the red block above. Row indexes here must
            ' match those in the red block one for one.
            .cl(1, 0).Value = 0
            ' Green is 255 in rows 1, 2, 3 and 6 and 0 in rows 0, 4 and 5. Together with the red
            ' and blue blocks, this gives the six mixes of the first rows.
            .cl(1, 1).Value = 255
            .cl(1, 2).Value = 255
            .cl(1, 3).Value = 255
            .cl(1, 4).Value = 0
            .cl(1, 5).Value = 0
            .cl(1, 6).Value = 255
            .cl(1, 7).Value = 128
            .cl(1, 8).Value = 192
            ' Across rows 9 to 18, green matches blue value for value (0, then half of red),
            ' because green and blue are both the empty channels of that group.
            .cl(1, 9).Value = 0
            .cl(1, 10).Value = 127
            .cl(1, 11).Value = 0
            .cl(1, 12).Value = 102
            .cl(1, 13).Value = 0
            .cl(1, 14).Value = 76
            .cl(1, 15).Value = 0
            .cl(1, 16).Value = 63
            .cl(1, 17).Value = 0
            .cl(1, 18).Value = 38
            ' From row 19, green is no longer 0 in the first row of each pair. It is 63, 51, 38,
            ' 31 and 19 in rows 19 to 27, scaled down along with red.
            .cl(1, 19).Value = 63
            .cl(1, 20).Value = 159
            .cl(1, 21).Value = 51
            .cl(1, 22).Value = 127
            .cl(1, 23).Value = 38
            .cl(1, 24).Value = 95
            .cl(1, 25).Value = 31
            .cl(1, 26).Value = 79
            .cl(1, 27).Value = 19
            .cl(1, 28).Value = 47
            .cl(1, 29).Value = 127
            .cl(1, 30).Value = 191
            .cl(1, 31).Value = 102
            .cl(1, 32).Value = 153
            .cl(1, 33).Value = 76
            .cl(1, 34).Value = 114
            .cl(1, 35).Value = 63
            .cl(1, 36).Value = 95
            .cl(1, 37).Value = 38
            .cl(1, 38).Value = 57
            .cl(1, 39).Value = 191
            .cl(1, 40).Value = 223
            .cl(1, 41).Value = 153
            .cl(1, 42).Value = 178
            .cl(1, 43).Value = 114
            .cl(1, 44).Value = 133
            .cl(1, 45).Value = 95
            .cl(1, 46).Value = 111
            .cl(1, 47).Value = 57
            .cl(1, 48).Value = 66
            ' Green takes the full ramp 255, 255, 204, 204, 152, 152, 127, 127, 76, 76 in each of
            ' the nine groups from row 49 to row 138, so in those rows green is never below red or
            ' blue.
            .cl(1, 49).Value = 255
            .cl(1, 50).Value = 255
            .cl(1, 51).Value = 204
            .cl(1, 52).Value = 204
            .cl(1, 53).Value = 152
            .cl(1, 54).Value = 152
            .cl(1, 55).Value = 127
            .cl(1, 56).Value = 127
            .cl(1, 57).Value = 76
            .cl(1, 58).Value = 76
            .cl(1, 59).Value = 255
            .cl(1, 60).Value = 255
            .cl(1, 61).Value = 204
            .cl(1, 62).Value = 204
            .cl(1, 63).Value = 152
            .cl(1, 64).Value = 152
            .cl(1, 65).Value = 127
            .cl(1, 66).Value = 127
            .cl(1, 67).Value = 76
            .cl(1, 68).Value = 76

            .cl(1, 69).Value = 255
            .cl(1, 70).Value = 255
            .cl(1, 71).Value = 204
            .cl(1, 72).Value = 204
            .cl(1, 73).Value = 152
            .cl(1, 74).Value = 152
            .cl(1, 75).Value = 127
            .cl(1, 76).Value = 127
            .cl(1, 77).Value = 76
            .cl(1, 78).Value = 76

            .cl(1, 79).Value = 255
            .cl(1, 80).Value = 255
            .cl(1, 81).Value = 204
            .cl(1, 82).Value = 204
            .cl(1, 83).Value = 152
            .cl(1, 84).Value = 152
            .cl(1, 85).Value = 127
            .cl(1, 86).Value = 127
            .cl(1, 87).Value = 76
            .cl(1, 88).Value = 76

            .cl(1, 89).Value = 255
            .cl(1, 90).Value = 255
            .cl(1, 91).Value = 204
            .cl(1, 92).Value = 204
            .cl(1, 93).Value = 152
            .cl(1, 94).Value = 152
            .cl(1, 95).Value = 127
            .cl(1, 96).Value = 127
            .cl(1, 97).Value = 76
            .cl(1, 98).Value = 76

            .cl(1, 99).Value = 255
            .cl(1, 100).Value = 255
            .cl(1, 101).Value = 204
            .cl(1, 102).Value = 204
            .cl(1, 103).Value = 152
            .cl(1, 104).Value = 152
            .cl(1, 105).Value = 127
            .cl(1, 106).Value = 127
            .cl(1, 107).Value = 76
            .cl(1, 108).Value = 76

            .cl(1, 109).Value = 255
            .cl(1, 110).Value = 255
            .cl(1, 111).Value = 204
            .cl(1, 112).Value = 204
            .cl(1, 113).Value = 152
            .cl(1, 114).Value = 152
            .cl(1, 115).Value = 127
            .cl(1, 116).Value = 127
            .cl(1, 117).Value = 76
            .cl(1, 118).Value = 76

            .cl(1, 119).Value = 255
            .cl(1, 120).Value = 255
            .cl(1, 121).Value = 204
            .cl(1, 122).Value = 204
            .cl(1, 123).Value = 152
            .cl(1, 124).Value = 152
            .cl(1, 125).Value = 127
            .cl(1, 126).Value = 127
            .cl(1, 127).Value = 76
            .cl(1, 128).Value = 76

            .cl(1, 129).Value = 255
            .cl(1, 130).Value = 255
            .cl(1, 131).Value = 204
            .cl(1, 132).Value = 204
            .cl(1, 133).Value = 152
            .cl(1, 134).Value = 152
            .cl(1, 135).Value = 127
            .cl(1, 136).Value = 127
            .cl(1, 137).Value = 76
            .cl(1, 138).Value = 76

            ' Green falls from row 139 while blue stays full. The first rows of the groups at 139,
            ' 149 and 159 carry green values of 191, 127 and 63.
            .cl(1, 139).Value = 191
            .cl(1, 140).Value = 223
            .cl(1, 141).Value = 153
            .cl(1, 142).Value = 178
            .cl(1, 143).Value = 114
            .cl(1, 144).Value = 133
            .cl(1, 145).Value = 95
            .cl(1, 146).Value = 111
            .cl(1, 147).Value = 57
            .cl(1, 148).Value = 66

            .cl(1, 149).Value = 127
            .cl(1, 150).Value = 191
            .cl(1, 151).Value = 102
            .cl(1, 152).Value = 153
            .cl(1, 153).Value = 76
            .cl(1, 154).Value = 114
            .cl(1, 155).Value = 63
            .cl(1, 156).Value = 95
            .cl(1, 157).Value = 38
            .cl(1, 158).Value = 57

            .cl(1, 159).Value = 63
            .cl(1, 160).Value = 159
            .cl(1, 161).Value = 51
            .cl(1, 162).Value = 127
            .cl(1, 163).Value = 38
            .cl(1, 164).Value = 95
            .cl(1, 165).Value = 31
            .cl(1, 166).Value = 79
            .cl(1, 167).Value = 19
            .cl(1, 168).Value = 47

            ' From row 169 to row 248, green only alternates 0 with half of the pair's largest
            ' channel. This is the same shape red has from row 89 to row 178.
            .cl(1, 169).Value = 0
            .cl(1, 170).Value = 127
            .cl(1, 171).Value = 0
            .cl(1, 172).Value = 102
            .cl(1, 173).Value = 0
            .cl(1, 174).Value = 76
            .cl(1, 175).Value = 0
            .cl(1, 176).Value = 63
            .cl(1, 177).Value = 0
            .cl(1, 178).Value = 38
            .cl(1, 179).Value = 0
            .cl(1, 180).Value = 127
            .cl(1, 181).Value = 0
            .cl(1, 182).Value = 102
            .cl(1, 183).Value = 0
            .cl(1, 184).Value = 76
            .cl(1, 185).Value = 0
            .cl(1, 186).Value = 63
            .cl(1, 187).Value = 0
            .cl(1, 188).Value = 38
            .cl(1, 189).Value = 0
            .cl(1, 190).Value = 127
            .cl(1, 191).Value = 0
            .cl(1, 192).Value = 102
            .cl(1, 193).Value = 0
            .cl(1, 194).Value = 76
            .cl(1, 195).Value = 0
            .cl(1, 196).Value = 63
            .cl(1, 197).Value = 0
            .cl(1, 198).Value = 38
            .cl(1, 199).Value = 0
            .cl(1, 200).Value = 127
            .cl(1, 201).Value = 0
            .cl(1, 202).Value = 102
            .cl(1, 203).Value = 0
            .cl(1, 204).Value = 76
            .cl(1, 205).Value = 0
            .cl(1, 206).Value = 63
            .cl(1, 207).Value = 0
            .cl(1, 208).Value = 38
            .cl(1, 209).Value = 0
            .cl(1, 210).Value = 127
            .cl(1, 211).Value = 0
            .cl(1, 212).Value = 102
            .cl(1, 213).Value = 0
            .cl(1, 214).Value = 76
            .cl(1, 215).Value = 0
            .cl(1, 216).Value = 63
            .cl(1, 217).Value = 0
            .cl(1, 218).Value = 38
            .cl(1, 219).Value = 0
            .cl(1, 220).Value = 127
            .cl(1, 221).Value = 0
            .cl(1, 222).Value = 102
            .cl(1, 223).Value = 0
            .cl(1, 224).Value = 76
            .cl(1, 225).Value = 0
            .cl(1, 226).Value = 63
            .cl(1, 227).Value = 0
            .cl(1, 228).Value = 38
            .cl(1, 229).Value = 0
            .cl(1, 230).Value = 127
            .cl(1, 231).Value = 0
            .cl(1, 232).Value = 102
            .cl(1, 233).Value = 0
            .cl(1, 234).Value = 76
            .cl(1, 235).Value = 0
            .cl(1, 236).Value = 63
            .cl(1, 237).Value = 0
            .cl(1, 238).Value = 38
            .cl(1, 239).Value = 0
            .cl(1, 240).Value = 127
            .cl(1, 241).Value = 0
            .cl(1, 242).Value = 102
            .cl(1, 243).Value = 0
            .cl(1, 244).Value = 76
            .cl(1, 245).Value = 0
            .cl(1, 246).Value = 63
            .cl(1, 247).Value = 0
            .cl(1, 248).Value = 38

            .cl(1, 249).Value = 51
            .cl(1, 250).Value = 91
            .cl(1, 251).Value = 132
            .cl(1, 252).Value = 173
            .cl(1, 253).Value = 214
            .cl(1, 254).Value = 255

            ' Blue values, which complete each row. Row 0, for example, ends up as 255, 0, 0.
            .cl(2, 0).Value = 0
            ' Blue is 0 in rows 0 to 2 and 255 in rows 3 to 6, so rows 3 to 6 are the only ones
            ' among the first seven with blue in the mix.
            .cl(2, 1).Value = 0
            .cl(2, 2).Value = 0
            .cl(2, 3).Value = 255
            .cl(2, 4).Value = 255
            .cl(2, 5).Value = 255
            .cl(2, 6).Value = 255
            ' Rows 7 and 8 get the same value in all three blocks, 128 and 192, and neither of
            ' those values appears anywhere else in the grid.
            .cl(2, 7).Value = 128
            .cl(2, 8).Value = 192
            ' Blue is the empty channel from row 9 to row 98, so there it only alternates 0 with
            ' half of the pair's largest channel. Row 90, for example, is 127, 255, 127.
            .cl(2, 9).Value = 0
            .cl(2, 10).Value = 127
            .cl(2, 11).Value = 0
            .cl(2, 12).Value = 102
            .cl(2, 13).Value = 0
            .cl(2, 14).Value = 76
            .cl(2, 15).Value = 0
            .cl(2, 16).Value = 63
            .cl(2, 17).Value = 0
            .cl(2, 18).Value = 38
            .cl(2, 19).Value = 0
            .cl(2, 20).Value = 127
            .cl(2, 21).Value = 0
            .cl(2, 22).Value = 102
            .cl(2, 23).Value = 0
            .cl(2, 24).Value = 76
            .cl(2, 25).Value = 0
            .cl(2, 26).Value = 63
            .cl(2, 27).Value = 0
            .cl(2, 28).Value = 38
            .cl(2, 29).Value = 0
            .cl(2, 30).Value = 127
            .cl(2, 31).Value = 0
            .cl(2, 32).Value = 102
            .cl(2, 33).Value = 0
            .cl(2, 34).Value = 76
            .cl(2, 35).Value = 0
            .cl(2, 36).Value = 63
            .cl(2, 37).Value = 0
            .cl(2, 38).Value = 38
            .cl(2, 39).Value = 0
            .cl(2, 40).Value = 127
            .cl(2, 41).Value = 0
            .cl(2, 42).Value = 102
            .cl(2, 43).Value = 0
            .cl(2, 44).Value = 76
            .cl(2, 45).Value = 0
            .cl(2, 46).Value = 63
            .cl(2, 47).Value = 0
            .cl(2, 48).Value = 38
            .cl(2, 49).Value = 0
            .cl(2, 50).Value = 127
            .cl(2, 51).Value = 0
            .cl(2, 52).Value = 102
            .cl(2, 53).Value = 0
            .cl(2, 54).Value = 76
            .cl(2, 55).Value = 0
            .cl(2, 56).Value = 63
            .cl(2, 57).Value = 0
            .cl(2, 58).Value = 38
            .cl(2, 59).Value = 0
            .cl(2, 60).Value = 127
            .cl(2, 61).Value = 0
            .cl(2, 62).Value = 102
            .cl(2, 63).Value = 0
            .cl(2, 64).Value = 76
            .cl(2, 65).Value = 0
            .cl(2, 66).Value = 63
            .cl(2, 67).Value = 0
            .cl(2, 68).Value = 38
            .cl(2, 69).Value = 0
            .cl(2, 70).Value = 127
            .cl(2, 71).Value = 0
            .cl(2, 72).Value = 102
            .cl(2, 73).Value = 0
            .cl(2, 74).Value = 76
            .cl(2, 75).Value = 0
            .cl(2, 76).Value = 63
            .cl(2, 77).Value = 0
            .cl(2, 78).Value = 38
            .cl(2, 79).Value = 0
            .cl(2, 80).Value = 127
            .cl(2, 81).Value = 0
            .cl(2, 82).Value = 102
            .cl(2, 83).Value = 0
            .cl(2, 84).Value = 76
            .cl(2, 85).Value = 0
            .cl(2, 86).Value = 63
            .cl(2, 87).Value = 0
            .cl(2, 88).Value = 38
            .cl(2, 89).Value = 0
            .cl(2, 90).Value = 127
            .cl(2, 91).Value = 0
            .cl(2, 92).Value = 102
            .cl(2, 93).Value = 0
            .cl(2, 94).Value = 76
            .cl(2, 95).Value = 0
            .cl(2, 96).Value = 63
            .cl(2, 97).Value = 0
            .cl(2, 98).Value = 38
            ' Blue climbs from row 99. The first rows at 99, 109 and 119 carry 63, 127 and 191,
            ' and the lighter rows 100, 110 and 120 carry 159, 191 and 223.
            .cl(2, 99).Value = 63
            .cl(2, 100).Value = 159
            .cl(2, 101).Value = 51
            .cl(2, 102).Value = 127
            .cl(2, 103).Value = 38
            .cl(2, 104).Value = 95
            .cl(2, 105).Value = 31
            .cl(2, 106).Value = 79
            .cl(2, 107).Value = 19
            .cl(2, 108).Value = 47

            .cl(2, 109).Value = 127
            .cl(2, 110).Value = 191
            .cl(2, 111).Value = 102
            .cl(2, 112).Value = 153
            .cl(2, 113).Value = 76
            .cl(2, 114).Value = 114
            .cl(2, 115).Value = 63
            .cl(2, 116).Value = 95
            .cl(2, 117).Value = 38
            .cl(2, 118).Value = 57

            .cl(2, 119).Value = 191
            .cl(2, 120).Value = 223
            .cl(2, 121).Value = 153
            .cl(2, 122).Value = 178
            .cl(2, 123).Value = 114
            .cl(2, 124).Value = 133
            .cl(2, 125).Value = 95
            .cl(2, 126).Value = 111
            .cl(2, 127).Value = 57
            .cl(2, 128).Value = 66

            ' Blue holds the full ramp in the nine groups from row 129 to row 218, matching
            ' green's nine full groups from row 49 to row 138.
            .cl(2, 129).Value = 255
            .cl(2, 130).Value = 255
            .cl(2, 131).Value = 204
            .cl(2, 132).Value = 204
            .cl(2, 133).Value = 152
            .cl(2, 134).Value = 152
            .cl(2, 135).Value = 127
            .cl(2, 136).Value = 127
            .cl(2, 137).Value = 76
            .cl(2, 138).Value = 76

            .cl(2, 139).Value = 255
            .cl(2, 140).Value = 255
            .cl(2, 141).Value = 204
            .cl(2, 142).Value = 204
            .cl(2, 143).Value = 152
            .cl(2, 144).Value = 152
            .cl(2, 145).Value = 127
            .cl(2, 146).Value = 127
            .cl(2, 147).Value = 76
            .cl(2, 148).Value = 76

            .cl(2, 149).Value = 255
            .cl(2, 150).Value = 255
            .cl(2, 151).Value = 204
            .cl(2, 152).Value = 204
            .cl(2, 153).Value = 152
            .cl(2, 154).Value = 152
            .cl(2, 155).Value = 127
            .cl(2, 156).Value = 127
            .cl(2, 157).Value = 76
            .cl(2, 158).Value = 76

            .cl(2, 159).Value = 255
            .cl(2, 160).Value = 255
            .cl(2, 161).Value = 204
            .cl(2, 162).Value = 204
            .cl(2, 163).Value = 152
            .cl(2, 164).Value = 152
            .cl(2, 165).Value = 127
            .cl(2, 166).Value = 127
            .cl(2, 167).Value = 76
            .cl(2, 168).Value = 76

            .cl(2, 169).Value = 255
            .cl(2, 170).Value = 255
            .cl(2, 171).Value = 204
            .cl(2, 172).Value = 204
            .cl(2, 173).Value = 152
            .cl(2, 174).Value = 152
            .cl(2, 175).Value = 127
            .cl(2, 176).Value = 127
            .cl(2, 177).Value = 76
            .cl(2, 178).Value = 76

            .cl(2, 179).Value = 255
            .cl(2, 180).Value = 255
            .cl(2, 181).Value = 204
            .cl(2, 182).Value = 204
            .cl(2, 183).Value = 152
            .cl(2, 184).Value = 152
            .cl(2, 185).Value = 127
            .cl(2, 186).Value = 127
            .cl(2, 187).Value = 76
            .cl(2, 188).Value = 76

            .cl(2, 189).Value = 255
            .cl(2, 190).Value = 255
            .cl(2, 191).Value = 204
            .cl(2, 192).Value = 204
            .cl(2, 193).Value = 152
            .cl(2, 194).Value = 152
            .cl(2, 195).Value = 127
            .cl(2, 196).Value = 127
            .cl(2, 197).Value = 76
            .cl(2, 198).Value = 76

            .cl(2, 199).Value = 255
            .cl(2, 200).Value = 255
            .cl(2, 201).Value = 204
            .cl(2, 202).Value = 204
            .cl(2, 203).Value = 152
            .cl(2, 204).Value = 152
            .cl(2, 205).Value = 127
            .cl(2, 206).Value = 127
            .cl(2, 207).Value = 76
            .cl(2, 208).Value = 76

            .cl(2, 209).Value = 255
            .cl(2, 210).Value = 255
            .cl(2, 211).Value = 204
            .cl(2, 212).Value = 204
            .cl(2, 213).Value = 152
            .cl(2, 214).Value = 152
            .cl(2, 215).Value = 127
            .cl(2, 216).Value = 127
            .cl(2, 217).Value = 76
            .cl(2, 218).Value = 76

            ' Blue falls again from row 219, with 191, 127 and 63 in the first rows at 219, 229
            ' and 239, heading back toward row 9's 255, 0, 0.
            .cl(2, 219).Value = 191
            .cl(2, 220).Value = 223
            .cl(2, 221).Value = 153
            .cl(2, 222).Value = 178
            .cl(2, 223).Value = 114
            .cl(2, 224).Value = 133
            .cl(2, 225).Value = 95
            .cl(2, 226).Value = 111
            .cl(2, 227).Value = 57
            .cl(2, 228).Value = 66

            .cl(2, 229).Value = 127
            .cl(2, 230).Value = 191
            .cl(2, 231).Value = 102
            .cl(2, 232).Value = 153
            .cl(2, 233).Value = 76
            .cl(2, 234).Value = 114
            .cl(2, 235).Value = 63
            .cl(2, 236).Value = 95
            .cl(2, 237).Value = 38
            .cl(2, 238).Value = 57

            ' Rows 239 to 248 are the last group of ten. Row 239 is 255, 0, 63, row 240 is 255,
            ' 127, 159, and row 248 is 76, 38, 47.
            .cl(2, 239).Value = 63
            .cl(2, 240).Value = 159
            .cl(2, 241).Value = 51
            .cl(2, 242).Value = 127
            .cl(2, 243).Value = 38
            .cl(2, 244).Value = 95
            .cl(2, 245).Value = 31
            .cl(2, 246).Value = 79
            .cl(2, 247).Value = 19
            .cl(2, 248).Value = 47

            ' Row 249 ends as 51, 51, 51, darker than each of the greys in rows 6 to 8.
            .cl(2, 249).Value = 51
            .cl(2, 250).Value = 91
            .cl(2, 251).Value = 132
            .cl(2, 252).Value = 173
            .cl(2, 253).Value = 214
            ' This is the last write. Once it runs, every cell in columns 0 to 2 of rows 0 to 254
            ' has a value, 765 cells in all.
            .cl(2, 254).Value = 255
        End With

    End Sub

End Class
