''' <summary>
''' A Windows form that collects Lenstool model settings and writes them through LensToolWrite and
''' LenstoolcatWrite. The shared table strLenstoolParams(section, row, column) holds them: the load
''' handler fills each section's keyword names and presets, and each group's confirm button stores
''' typed values into column 1 and disables its group. Button3 prompts through the Params dialog for
''' sources and images, writes the image catalogue and closes Outfilenum2. Button1 must come last:
''' it writes the parameter file, closes Outfilenum and closes the form, so any group not yet
''' confirmed is written with its load-time values.
''' </summary>
Public Class GenLenstool
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The write runs before FileClose because it uses the shared Outfilenum, and
        ' strModelgenerated records which model was produced before the form closes.
        Call LensToolWrite()
        strModelgenerated = "Lenstool"
        FileClose(Outfilenum)
        Close()
    End Sub

    Private Sub GenLenstool_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer, j As Integer
        Me.Size = New System.Drawing.Size(1000, 750)

        ' With ModelName "A1" the output path becomes Filepath & "\LenstoolA1.par"; FreeFile
        ' supplies the next unused file number, which Button1 later closes.
        FullModelname = "Lenstool" & ModelName
        Outputfile = Filepath & "\" & FullModelname & ".par"
        Outfilenum = FreeFile()

        ' Each section below uses the same fill: row 0 column 0 takes the section name from
        ' strLenstoolPrimary, then rows 1 to 20 copy that section's keyword list into column 0 and
        ' preset columns 1 to 6 to "*". The row whose keyword is "*" keeps only column 0 and ends
        ' the loop. For example, a list with three keywords and "*" fourth gives rows 1 to 3 all
        ' "*" in columns 1 to 6 and row 4 holding "*" in column 0. A list with no "*" stops after
        ' row 20.
        strLenstoolParams(1, 0, 0) = strLenstoolPrimary(1)
        ' Column 1 of row 0 starts as "melranor" for every section. Each confirm button overwrites
        ' it with "*".
        strLenstoolParams(1, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(1, j, 0) = strLenstoolRunmode(j)
            If strLenstoolRunmode(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(1, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(2, 0, 0) = strLenstoolPrimary(2)
        strLenstoolParams(2, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(2, j, 0) = strLenstoolGrille(j)
            If strLenstoolGrille(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(2, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(3, 0, 0) = strLenstoolPrimary(3)
        strLenstoolParams(3, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(3, j, 0) = strLenstoolPotential(j)
            If strLenstoolPotential(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(3, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(4, 0, 0) = strLenstoolPrimary(4)
        strLenstoolParams(4, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(4, j, 0) = strLenstoolLimit(j)
            If strLenstoolLimit(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(4, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(5, 0, 0) = strLenstoolPrimary(5)
        strLenstoolParams(5, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(5, j, 0) = strLenstoolPotfile(j)
            If strLenstoolPotfile(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(5, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(6, 0, 0) = strLenstoolPrimary(6)
        strLenstoolParams(6, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(6, j, 0) = strLenstoolCline(j)
            If strLenstoolCline(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(6, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(7, 0, 0) = strLenstoolPrimary(7)
        strLenstoolParams(7, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(7, j, 0) = strLenstoolGrande(j)
            If strLenstoolGrande(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(7, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(8, 0, 0) = strLenstoolPrimary(8)
        strLenstoolParams(8, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(8, j, 0) = strLenstoolObserv(j)
            If strLenstoolObserv(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(8, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(9, 0, 0) = strLenstoolPrimary(9)
        strLenstoolParams(9, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(9, j, 0) = strLenstoolCosmologie(j)
            If strLenstoolCosmologie(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(9, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(10, 0, 0) = strLenstoolPrimary(10)
        strLenstoolParams(10, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(10, j, 0) = strLenstoolCosmolimit(j)
            If strLenstoolCosmolimit(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(10, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        ' Section 12 is filled before section 11, but each section writes only its own first
        ' index, so the order has no effect.
        strLenstoolParams(12, 0, 0) = strLenstoolPrimary(12)
        strLenstoolParams(12, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(12, j, 0) = strLenstoolCleanlens(j)
            If strLenstoolCleanlens(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(12, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(11, 0, 0) = strLenstoolPrimary(11)
        strLenstoolParams(11, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(11, j, 0) = strLenstoolChamp(j)
            If strLenstoolChamp(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(11, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(13, 0, 0) = strLenstoolPrimary(13)
        strLenstoolParams(13, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(13, j, 0) = strLenstoolImage(j)
            If strLenstoolImage(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(13, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20

        strLenstoolParams(14, 0, 0) = strLenstoolPrimary(14)
        strLenstoolParams(14, 0, 1) = "melranor"
        j = 1
        Do
            strLenstoolParams(14, j, 0) = strLenstoolSource(j)
            If strLenstoolSource(j) = "*" Then Exit Do
            For i = 1 To 6
                strLenstoolParams(14, j, i) = "*"
            Next
            j = j + 1
        Loop Until j > 20
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim i As Integer, j As Integer, k As Integer
        Dim strSourceImage(10, 8) As String

        strParamstitle = "Lenstool Data File"
        strParams(1) = "# Sources"
        ' Params takes its field labels from strParams and returns the entered values in
        ' strParamvalues at the same indexes. Disposing after each ShowDialog leaves no dialog
        ' instance held between prompts.
        Params.ShowDialog()
        Params.Dispose()
        ' A cancelled or blank count prompt ends the handler with nothing written, and the button
        ' stays enabled. Convert.ToUInt16 throws on a negative, fractional or non-numeric entry.
        If strParamvalues(1) = "" Then Exit Sub
        intLenstoolNSources = Convert.ToUInt16(strParamvalues(1))
        ' Labels and answers 1 to 12 are cleared so the "# Sources" label and value do not
        ' reappear in the per-source prompts.
        For i = 1 To 12
            strParams(i) = ""
            strParamvalues(i) = ""
        Next

        ' A blank image count for any source exits here, so no catalogue is written and Button3
        ' stays enabled, even though earlier sources' answers are already stored.
        For j = 1 To intLenstoolNSources
            strParamstitle = "Lenstool Source #" & Convert.ToString(j)
            strParams(1) = "# Images"
            Params.ShowDialog()
            Params.Dispose()
            If strParamvalues(1) = "" Then Exit Sub
            intLenstoolNImages(j) = Convert.ToUInt16(strParamvalues(1))
            ' Each image prompt leaves field 1 unlabelled and uses fields 2 to 7. Values are
            ' copied unchecked into slots 2 to 7 of strlenstoolImageparams(source, image, k), and
            ' slot 8 is always "0.0".
            For i = 1 To intLenstoolNImages(j)
                strParamstitle = "Image #" & Convert.ToString(i)
                strParams(1) = ""
                strParams(2) = "X"
                strParams(3) = "Y"
                strParams(4) = "Ellipse a"
                strParams(5) = "Ellipse b"
                strParams(6) = "Theta"
                strParams(7) = "z"
                Params.ShowDialog()
                Params.Dispose()
                For k = 2 To 7
                    strlenstoolImageparams(j, i, k) = strParamvalues(k)
                Next
                strlenstoolImageparams(j, i, 8) = "0.0"
            Next
            ' Clearing again before the next source keeps the X to z labels off the next "#
            ' Images" prompt and drops the previous image's answers.
            For k = 1 To 12
                strParams(k) = ""
                strParamvalues(k) = ""
            Next
        Next

        Call LenstoolcatWrite()
        ' Disabling the button after writing means the catalogue is written at most once per form.
        Button3.Enabled = False
        FileClose(Outfilenum2)

        MessageBox.Show("Lenstool Image File Written")

    End Sub

    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        ' If neither radio button is checked, the unit code stays a single space.
        Dim strUnits As String = " "

        strLenstoolParams(1, 0, 1) = "*"
        ' Row 1 of section 1 is filled only when TextBox2 has text; otherwise it keeps its "*"
        ' presets. Row 0 is marked confirmed either way.
        If TextBox2.Text <> "" Then
            If RadioButton1.Checked = True Then strUnits = "1"
            If RadioButton2.Checked = True Then strUnits = "3"

            strLenstoolParams(1, 1, 1) = strUnits
            strLenstoolParams(1, 1, 2) = TextBox2.Text
            strLenstoolParams(1, 1, 3) = TextBox3.Text
        End If

        ' Disabling the group stops later edits from changing values that are already stored.
        GroupBox5.Enabled = False
    End Sub


    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        strLenstoolParams(9, 0, 1) = "*"
        ' TextBox10 feeds row 2 and TextBox9 feeds row 3, so the on-screen order of the boxes does
        ' not decide the row.
        strLenstoolParams(9, 1, 1) = TextBox8.Text
        strLenstoolParams(9, 2, 1) = TextBox10.Text
        strLenstoolParams(9, 3, 1) = TextBox9.Text


        ' omega and lambda copy the stored strings as they are, with no numeric check.
        omega = strLenstoolParams(9, 2, 1)
        lambda = strLenstoolParams(9, 3, 1)
        ' H0 is read as a number, whole or fractional, as ParseLenstool reads it. The little-h value
        ' is H0/100, so 70 gives "0.7".
        h0 = Convert.ToString(Convert.ToSingle(TextBox8.Text) / 100)
        GroupBox1.Enabled = False
    End Sub


    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        strLenstoolParams(14, 0, 1) = "*"
        ' Rows 7 and 2 change only when their box has text. Row 6 and zsource always take
        ' TextBox12, so a blank box replaces the "*" preset with an empty string.
        If TextBox11.Text <> "" Then strLenstoolParams(14, 7, 1) = TextBox11.Text
        If TextBox23.Text <> "" Then strLenstoolParams(14, 2, 1) = TextBox23.Text
        zsource = TextBox12.Text
        strLenstoolParams(14, 6, 1) = TextBox12.Text

        GroupBox3.Enabled = False
    End Sub

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        strLenstoolParams(3, 0, 1) = "*"
        ' intLenstoolPotential is set to 1 on every confirm, whatever boxes are filled.
        intLenstoolPotential = 1
        ' Row 15 and zlens always take TextBox26, so leaving it blank stores an empty string
        ' instead of "*".
        zlens = TextBox26.Text
        strLenstoolParams(3, 15, 1) = TextBox26.Text
        ' A blank box leaves the "*" preset from load in its row.
        If TextBox16.Text <> "" Then strLenstoolParams(3, 2, 1) = TextBox16.Text
        If TextBox17.Text <> "" Then strLenstoolParams(3, 3, 1) = TextBox17.Text
        If TextBox18.Text <> "" Then strLenstoolParams(3, 6, 1) = TextBox18.Text
        If TextBox19.Text <> "" Then strLenstoolParams(3, 8, 1) = TextBox19.Text
        If TextBox20.Text <> "" Then strLenstoolParams(3, 9, 1) = TextBox20.Text
        If TextBox21.Text <> "" Then strLenstoolParams(3, 10, 1) = TextBox21.Text
        If TextBox22.Text <> "" Then strLenstoolParams(3, 11, 1) = TextBox22.Text

        GroupBox6.Enabled = False
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        ' Confirming section 4 stores no values, so every row keeps its "*" presets from load.
        ' Button13 does the same for section 13.
        strLenstoolParams(4, 0, 1) = "*"

        GroupBox7.Enabled = False
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        strLenstoolParams(13, 0, 1) = "*"

        GroupBox4.Enabled = False
    End Sub

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        strLenstoolParams(2, 0, 1) = "*"
        ' Only rows 3 and 4 of section 2 can be changed here, and only from non-blank boxes.
        If TextBox5.Text <> "" Then strLenstoolParams(2, 3, 1) = TextBox5.Text
        If TextBox6.Text <> "" Then strLenstoolParams(2, 4, 1) = TextBox6.Text
        GroupBox9.Enabled = False
    End Sub

    Private Sub Button23_Click(sender As System.Object, e As System.EventArgs) Handles Button23.Click

    End Sub
    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click

    End Sub

End Class
