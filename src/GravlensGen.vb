''' <summary>
''' Collects the settings for a Gravlens lens-model input through a sequence of buttons, stores them
''' in shared arrays and variables declared outside this class, and then calls GravlensWrite.
''' Cosmology and redshifts come from text boxes, while secondary settings and commands are appended
''' one at a time. Mass models are filled galaxy by galaxy, but only after Button10 has set the
''' counts. Most numeric entry goes through the Params dialog, which works through the shared
''' strParamstitle, strParams and strParamvalues arrays: labels are placed in strParams before
''' ShowDialog, and the answers are read from strParamvalues after it. Button6 writes the .dat data
''' file, and Button1 closes the form.
''' </summary>
Public Class GravlensGen
    ''' <summary>
    ''' Loop counter for the command-table scan in Button5_Click, held at class level rather than as
    ''' a local.
    ''' </summary>
    Dim index As Integer

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' GravlensWrite runs before strModelgenerated is set and the form closes, so everything
        ' the other buttons gather must already be in the shared state when this is clicked.
        GravlensWrite()
        strModelgenerated = "Gravlens"
        Me.Close()
    End Sub

    Private Sub GravlensGen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Example: ModelName "A" gives FullModelname "lensmodelA" and an Outputfile of Filepath
        ' plus "\lensmodelA.input"; Button6 uses the same base name with ".dat".
        FullModelname = "lensmodel" & ModelName
        Outputfile = Filepath & "\" & FullModelname & ".input"
        ' Default values for the boxes. Button3 maps TextBox18 to omega, TextBox17 to lambda,
        ' TextBox16 to hval, TextBox1 to hvale, TextBox15 to zlens and TextBox3 to zsrc.
        TextBox1.Text = "1.0e4"
        TextBox18.Text = "0.26"
        TextBox17.Text = "0.74"
        TextBox16.Text = "0.70"
        TextBox15.Text = "0.30"
        TextBox3.Text = "2.5"
        ' Button6 stays hidden until Button4 adds a "data" secondary parameter.
        Button6.Visible = False
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        GroupBox1.Visible = False
        ' Names and values are kept in parallel arrays at fixed slots 0 to 5, so a name and its
        ' value always share an index.
        strGravlensPrimparams(0) = "omega"
        strGravlensPrimparamvalues(0) = TextBox18.Text
        strGravlensPrimparams(1) = "lambda"
        strGravlensPrimparamvalues(1) = TextBox17.Text
        strGravlensPrimparams(2) = "hval"
        strGravlensPrimparamvalues(2) = TextBox16.Text
        strGravlensPrimparams(3) = "hvale"
        strGravlensPrimparamvalues(3) = TextBox1.Text
        strGravlensPrimparams(4) = "zlens"
        strGravlensPrimparamvalues(4) = TextBox15.Text
        strGravlensPrimparams(5) = "zsrc"
        strGravlensPrimparamvalues(5) = TextBox3.Text

        ' The separate shared variables are read back from the slots just filled: zlens is slot 4,
        ' zsource slot 5, lambda slot 1, omega slot 0 and h0 slot 2. Slot 3 (hvale) gets no
        ' separate copy.
        zlens = strGravlensPrimparamvalues(4)
        zsource = strGravlensPrimparamvalues(5)
        lambda = strGravlensPrimparamvalues(1)
        omega = strGravlensPrimparamvalues(0)
        h0 = strGravlensPrimparamvalues(2)

        ' Disabling the group makes the cosmology a one-time entry.
        GroupBox1.Enabled = False
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Each entry is written at the current count and the count is then incremented, so entries
        ' fill slots 0, 1, 2 in click order. For "data" the value is the fixed data-file name
        ' instead of TextBox2.
        strGravlensSecondaryparams(intGravlensNSecondary) = ListBox1.Text
        If ListBox1.Text = "data" Then
            strGravlensSecondaryparamvalues(intGravlensNSecondary) = "lensmodel" & ModelName & ".dat"
            Label4.Text = "data " & "lensmodel" & ModelName & ".dat"
            Button6.Visible = True
        Else
            strGravlensSecondaryparamvalues(intGravlensNSecondary) = TextBox2.Text
            Label4.Text = "set " & ListBox1.Text & " = " & TextBox2.Text
        End If
        intGravlensNSecondary = intGravlensNSecondary + 1
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Disabling both buttons ends the entry of secondary parameters.
        Button4.Enabled = False
        Button7.Enabled = False
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim i As Integer

        ' Clears the label slots so that labels left over from an earlier dialog do not appear in
        ' this one.
        For i = 1 To 12
            strParams(i) = ""
        Next i

        Dim j As Integer
        Dim strLensmodel As String
        strLensmodel = ListBox2.Text
        ' Scans the 34 rows of Gravlenslensmodels for the name chosen in ListBox2. Column 0 is the
        ' name, column 1 supplies label 1 and columns 2 to 4 supply labels 8 to 10, while labels 2
        ' to 7 are the same for every model. If no row matches, all labels stay cleared.
        For j = 0 To 33
            If strLensmodel = Gravlenslensmodels(j, 0) Then
                strParams(1) = Gravlenslensmodels(j, 1)
                strParams(2) = "x"
                strParams(3) = "y"
                strParams(4) = "e"
                strParams(5) = "Θ"
                strParams(6) = "γ"
                strParams(7) = "Θ"
                strParams(8) = Gravlenslensmodels(j, 2)
                strParams(9) = Gravlenslensmodels(j, 3)
                strParams(10) = Gravlenslensmodels(j, 4)
                Exit For
            End If
        Next

        strParamstitle = "Model" & Convert.ToString(Models) & "Galaxy " & Convert.ToString(Galaxy)
        Params.ShowDialog()
        ' Disposing the default form instance means the next reference to Params builds a fresh
        ' form.
        Params.Dispose()

        ' Slot 0 holds the model name and slots 1 to 10 the entered values, all indexed by
        ' (Galaxy, Models).
        strGravlensLensparams(Galaxy, Models, 0) = strLensmodel

        For i = 1 To 10
            ' A parameter whose label is "blank" is stored as "0" whatever was typed.
            If strParams(i) = "blank" Then
                strParamvalues(i) = "0"
            End If
            strGravlensLensparams(Galaxy, Models, i) = strParamvalues(i)
        Next i

        ' A second pass asks for the 0/1 optimization flags for the same ten slots, with strParams
        ' still holding the labels set above, and stores them in strGravlensLensopt.
        strParamstitle = "Optimizations 0/1  Model" & Convert.ToString(Models) & "Galaxy " & Convert.ToString(Galaxy)
        Params.ShowDialog()
        Params.Dispose()

        For i = 1 To 10
            If strParams(i) = "blank" Then
                strParamvalues(i) = "0"
            End If
            strGravlensLensopt(Galaxy, Models, i) = strParamvalues(i)
        Next i

        ' Example with 2 galaxies per model and 1 model: the first click stores (1,1) and moves to
        ' Galaxy 2. The second click stores (2,1), Galaxy becomes 3 and Models becomes 2, which
        ' exceeds 1, so the button is disabled and Galaxy is left at 3.
        Galaxy = Galaxy + 1

        If Galaxy > intNGravlensgalaxies Then

            Models = Models + 1

            If Models > intNGravlensmodels Then
                Button2.Enabled = False
                ' Resetting the command count makes Button5 number commands from 1.
                intGravlensNCommands = 0
                Exit Sub

            End If

            Galaxy = 1

        End If

        Button2.Text = "Model " & Convert.ToString(Models) & " Galaxy " & Convert.ToString(Galaxy)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' Must run before Button2, because it sets the galaxy and model counts and starts Models
        ' and Galaxy at 1.
        strParamstitle = "Specify Mass Models"
        strParams(1) = "Galaxies per Model"
        strParams(2) = "Number of Models"
        Params.ShowDialog()
        Params.Dispose()
        ' Convert.ToUInt16 throws on non-numeric text, on negative values and on values above
        ' 65535, and nothing here catches the exception.
        intNGravlensgalaxies = Convert.ToUInt16(strParamvalues(1))
        intNGravlensmodels = Convert.ToUInt16(strParamvalues(2))
        Button10.Enabled = False
        Models = 1
        Galaxy = 1
        Button2.Text = "Model " & Convert.ToString(Models) & " Galaxy " & Convert.ToString(Galaxy)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim strArguments As String
        Dim i As Integer
        Dim k As Integer
        strArguments = ""

        ' Commands are 1-based: the count is incremented first and then used as the slot. TextBox2
        ' supplies the parameter text unless a table match below replaces it.
        intGravlensNCommands = intGravlensNCommands + 1
        strGravlensCommand(intGravlensNCommands) = ListBox3.Text
        strGravlensCommandParams(intGravlensNCommands) = TextBox2.Text

        ' When the chosen command is among the first GravlensNCommands rows of GravlensCommands,
        ' columns 1 to 11 become the dialog labels. The eleven answers then replace the TextBox2
        ' text, each preceded by one space, so unused slots still add a space.
        For index = 0 To GravlensNCommands - 1
            If ListBox3.Text = GravlensCommands(index, 0) Then
                For i = 1 To 11
                    strParams(i) = GravlensCommands(index, i)
                Next i
                Params.ShowDialog()
                Params.Dispose()
                For k = 1 To 11
                    strArguments = strArguments & " " & strParamvalues(k)
                Next
                strGravlensCommandParams(intGravlensNCommands) = strArguments

            End If
        Next

        Label4.Text = strGravlensCommand(intGravlensNCommands) & " " & strGravlensCommandParams(intGravlensNCommands)

        ' "data" and "data2" enable Button6 and record which layout Button6_Click writes.
        If strGravlensCommand(intGravlensNCommands) = "data" Then
            Button6.Enabled = True
            Gravlensdatafiletype = "data"
        End If

        If strGravlensCommand(intGravlensNCommands) = "data2" Then
            Button6.Enabled = True
            Gravlensdatafiletype = "data2"
        End If

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Disabling both buttons ends command entry.
        Button5.Enabled = False
        Button8.Enabled = False
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim Gravlensdatafilename As String
        Dim Datafilename As String

        Datafilename = "lensmodel" & ModelName

        Gravlensdatafilename = Filepath & "\" & Datafilename & ".dat"

        ' FreeFile returns an unused file number, and OpenMode.Output creates the file or replaces
        ' its contents.
        GravLensDatafilenum = FreeFile()

        FileOpen(GravLensDatafilenum, Gravlensdatafilename, OpenMode.Output)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer

        ' Only "data2" jumps to the second layout; any other value of Gravlensdatafiletype takes
        ' the path below.
        If Gravlensdatafiletype = "data2" Then
            GoTo data2

        End If

        ' On this path entries go only into strGravlensGals and strGravlensSources; no PrintLine
        ' runs before the jump to finished.
        Gravlensdatafile = True

        For i = 1 To 12
            strParams(i) = ""
            strParamvalues(i) = ""
        Next i

        strParamstitle = "Gravlens Data File"
        strParams(1) = "# Galaxies"
        Params.ShowDialog()
        Params.Dispose()
        ' A count of 0 skips the galaxy loop, and non-numeric text throws.
        GravlensNGalaxies = Convert.ToUInt16(strParamvalues(1))

        For j = 1 To GravlensNGalaxies
            strParamstitle = "Galaxy #" & Convert.ToString(j)
            strParams(1) = "X"
            strParams(2) = "Y"
            strParams(3) = "Σ"
            strParams(4) = "Re"
            strParams(5) = "Σ Re"
            strParams(6) = "PA"
            strParams(7) = "Σ PA"
            strParams(8) = "e"
            strParams(9) = "Σ e"
            Params.ShowDialog()
            Params.Dispose()

            For i = 1 To 9
                strGravlensGals(j, i) = strParamvalues(i)
            Next i
        Next j

        For i = 1 To 12
            strParams(i) = ""
            strParamvalues(i) = ""
        Next i


        strParamstitle = "Gravlens Data File"
        strParams(1) = "# Sources"
        Params.ShowDialog()
        Params.Dispose()
        GravlensNSources = Convert.ToUInt16(strParamvalues(1))

        For i = 1 To 12
            strParams(i) = ""
            strParamvalues(i) = ""
        Next i

        For k = 1 To GravlensNSources
            strParamstitle = "Gravlens Source #" & Convert.ToString(k)
            strParams(1) = "# Images"
            Params.ShowDialog()
            Params.Dispose()
            ' The image count for each source is kept in GravlensImages(k) and bounds the inner
            ' loop.
            GravlensImages(k) = Convert.ToUInt16(strParamvalues(1))

            For l = 1 To GravlensImages(k)
                strParamstitle = "Image #" & Convert.ToString(l)
                strParams(1) = "X"
                strParams(2) = "Y"
                strParams(3) = "Flux"
                strParams(4) = "σX"
                strParams(5) = "σFlux"
                strParams(6) = "tdel"
                strParams(7) = "σtdel"
                Params.ShowDialog()
                Params.Dispose()
                For j = 1 To 7
                    ' Stored as (source, image, field), with seven fields per image.
                    strGravlensSources(k, l, j) = strParamvalues(j)
                Next j
            Next l

            For j = 1 To 12
                strParams(j) = ""
                strParamvalues(j) = ""
            Next j

        Next k

        ' Skips the data2 block so both paths end at the shared cleanup.
        GoTo finished

data2:
        PrintLine(GravLensDatafilenum, "## HydraLens Version 1.00 Gravlens Data2 File")

        For i = 1 To 12
            strParams(i) = ""
            strParamvalues(i) = ""
        Next i

        strParamstitle = "Gravlens Data2 File"
        strParams(1) = "# Galaxies"
        Params.ShowDialog()
        Params.Dispose()
        GravlensNGalaxies = Convert.ToUInt16(strParamvalues(1))

        ' Each count is written twice: first as a comment line starting with #, then as a bare
        ' number.
        PrintLine(GravLensDatafilenum, "#There are " & strParamvalues(1) & " Galaxies")
        PrintLine(GravLensDatafilenum, strParamvalues(1))

        For j = 1 To GravlensNGalaxies
            strParamstitle = "Galaxy #" & Convert.ToString(j)
            strParams(1) = "X"
            strParams(2) = "Y"
            strParams(3) = "σa"
            strParams(4) = "σb"
            strParams(5) = "σpa"
            strParams(6) = "Re"
            strParams(7) = "σRe"
            strParams(8) = "PA"
            strParams(9) = "σPA"
            strParams(10) = "e"
            strParams(11) = "σe"
            Params.ShowDialog()
            Params.Dispose()

            For i = 1 To 11
                strGravlensdata2Gals(j, i) = strParamvalues(i)
            Next i
            ' Each galaxy becomes four lines: X, Y and the three σ values; Re and its error; PA
            ' and its error; e and its error.
            PrintLine(GravLensDatafilenum, strParamvalues(1), strParamvalues(2), strParamvalues(3), strParamvalues(4), strParamvalues(5))
            PrintLine(GravLensDatafilenum, strParamvalues(6), strParamvalues(7))
            PrintLine(GravLensDatafilenum, strParamvalues(8), strParamvalues(9))
            PrintLine(GravLensDatafilenum, strParamvalues(10), strParamvalues(11))
        Next j

        For i = 1 To 12
            strParams(i) = ""
            strParamvalues(i) = ""
        Next i

        strParamstitle = "Gravlens Data2 File"
        strParams(1) = "# Sources"
        Params.ShowDialog()
        Params.Dispose()
        GravlensNSources = Convert.ToUInt16(strParamvalues(1))

        PrintLine(GravLensDatafilenum, "#There are " & strParamvalues(1) & " Sources")
        PrintLine(GravLensDatafilenum, strParamvalues(1))

        For i = 1 To 12
            strParams(i) = ""
            strParamvalues(i) = ""
        Next i

        For k = 1 To GravlensNSources
            strParamstitle = "Gravlens Source #" & Convert.ToString(k)
            strParams(1) = "# Images"
            Params.ShowDialog()
            Params.Dispose()
            GravlensImages(k) = Convert.ToUInt16(strParamvalues(1))
            ' The image count is written only as a comment line, unlike the galaxy and source
            ' counts.
            PrintLine(GravLensDatafilenum, "#There are " & strParamvalues(1) & " images")


            For l = 1 To GravlensImages(k)
                strParamstitle = "Image #" & Convert.ToString(l)
                strParams(1) = "X"
                strParams(2) = "Y"
                strParams(3) = "Flux"
                strParams(4) = "σa"
                strParams(5) = "σb"
                strParams(6) = "pa"
                strParams(7) = "σf"
                strParams(8) = "tdel"
                strParams(9) = "σtdel"
                Params.ShowDialog()
                Params.Dispose()
                For j = 1 To 9
                    strGravlensdata2sources(k, l, j) = strParamvalues(j)
                Next j
                ' One line per image, holding all nine fields in dialog order.
                PrintLine(GravLensDatafilenum, strParamvalues(1), strParamvalues(2), strParamvalues(3), strParamvalues(4), strParamvalues(5), strParamvalues(6), strParamvalues(7), strParamvalues(8), strParamvalues(9))

            Next l

        Next k


        MessageBox.Show("lensmodel Data2 File Written")

finished:

        ' Hiding Button6 on both paths ends data-file entry for this form.
        Button6.Visible = False

    End Sub
End Class
