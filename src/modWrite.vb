''' <summary>
''' Writes lens-model input files for several lens-modelling programs (Pixelens, Glafic,
''' Gravlens/lensmodel, Lenstool) from module-level arrays and counters that other code fills in
''' beforehand. Most writers take a free file number, open the shared Outputfile for output, print
''' fixed header and keyword lines followed by the model rows, close the file, set a Made flag and
''' may show a message box. Glafic's observation file and Lenstool's image catalogue are written
''' separately, to paths built from Filepath and ModelName. GravlensWrite ends by calling
''' GravLensDataWrite when Gravlensdatafile is True. GravLensDataWrite does not open a file itself;
''' it writes to GravLensDatafilenum, so that number must already be open, and it closes it.
''' </summary>
Module modWrite
    Public Sub PixelensWrite()
        Outfilenum = FreeFile()
        FileOpen(Outfilenum, Outputfile, OpenMode.Output)
        PrintLine(Outfilenum, strPixelensPrimparams(0) & "  " & strPixelensPrimparamvalues(0))
        PrintLine(Outfilenum, strPixelensPrimparams(1) & "  " & strPixelensPrimparamvalues(1))
        ' A multi model writes the third primary parameter. Any other type writes a redshifts line
        ' with zlens and zsource. PrintLine puts each comma-separated argument in its own print
        ' zone.
        If (strPixelensModeltype = "multi") Then
            'If the model is multi, then write models
            PrintLine(Outfilenum, strPixelensPrimparams(2) & "  " & strPixelensPrimparamvalues(2))
        Else
            'If they used vector method for redshifts, print the code
            PrintLine(Outfilenum, "redshifts", zlens, zsource)
        End If
        For i = 1 To 8
            ' A slot holding a single space counts as unused and writes no line. Only slots 1 to 8
            ' are written here; slot 9 is handled below.
            If Not (strPixelensSecparams(i) = " ") Then
                PrintLine(Outfilenum, strPixelensSecparams(i), strPixelensSecparamvalues(i))
            End If
        Next i
        ' The name in slot 9 only switches the cosm line on. The line itself takes its two numbers
        ' from value slots 9 and 10.
        If Not (strPixelensSecparams(9) = " ") Then
            PrintLine(Outfilenum, "cosm", strPixelensSecparamvalues(9), strPixelensSecparamvalues(10))
        End If
        If (strPixelensModeltype = "double") Then
            PrintLine(Outfilenum, strPixelensModeltype)
            PrintLine(Outfilenum, strPixelensX1, strPixelensY1)
            PrintLine(Outfilenum, strPixelensX2, strPixelensY2, strPixelensDt2)
        ElseIf (strPixelensModeltype = "quad") Then
            PrintLine(Outfilenum, strPixelensModeltype)
            PrintLine(Outfilenum, strPixelensX1, strPixelensY1)
            PrintLine(Outfilenum, strPixelensX2, strPixelensY2, strPixelensDt2)
            PrintLine(Outfilenum, strPixelensX3, strPixelensY3, strPixelensDt3)
            PrintLine(Outfilenum, strPixelensX4, strPixelensY4, strPixelensDt4)
        ElseIf (strPixelensModeltype = "multi") Then
            ' Each source writes a header, then one row per image. The count is stored as text in
            ' strSource(s, 0, 1) and converted with CInt, so "4" gives four image rows, and a
            ' non-numeric entry makes CInt throw.
            For s = 1 To intNSource
                PrintLine(Outfilenum, strPixelensModeltype, strSource(s, 0, 1), strSource(s, 0, 0))
                For i = 1 To CInt(strSource(s, 0, 1))
                    PrintLine(Outfilenum, strSource(s, i, 1), strSource(s, i, 2), strSource(s, i, 3))
                Next i
            Next s
        End If
        FileClose(Outfilenum)
        MadePixelens = True
        If Verbose = True Then MessageBox.Show("Pixelens Model Written")
    End Sub
    Public Sub GlaficWrite()
        Outfilenum = FreeFile()
        FileOpen(Outfilenum, Outputfile, OpenMode.Output)
        PrintLine(Outfilenum, "## " & ModelName + " " + strVersion + " Generated Model for Glafic")
        If Not strModelgenerated = "" Then PrintLine(Outfilenum, "## Translated from " & strModelgenerated & " by HydraLens")
        'Write primary parameters
        PrintLine(Outfilenum, "## Primary Parameters")
        ' All 13 primary slots, 0 to 12, are written with no blank check, so every slot needs a
        ' value.
        For i = 0 To 12
            PrintLine(Outfilenum, strGlaficPrimparams(i), strGlaficPrimparamvalues(i))
        Next i
        PrintLine(Outfilenum, "## End Primary Parameters")
        PrintLine(Outfilenum, "   ")
        PrintLine(Outfilenum, "## Secondary Parameters")
        For i = 1 To intGlaficSecvalues
            PrintLine(Outfilenum, strGlaficSecparams(i), strGlaficSecparamvalues(i))
        Next i
        PrintLine(Outfilenum, "## End Secondary Parameters")
        PrintLine(Outfilenum, "    ")

        'Write the Lenses and the Sources
        PrintLine(Outfilenum, "## Lenses and Sources")
        PrintLine(Outfilenum, "##            model         Mass            x             y          ellip         theta         rcore /rs")
        ' The counts on the startup line are the same variables that bound the lens, extend and
        ' point loops below. The declared numbers therefore always match the rows that follow.
        PrintLine(Outfilenum, "startup", intGlaficNlenses, intGlaficNExtsources, intGlaficNPoint)
        For i = 1 To intGlaficNlenses
            PrintLine(Outfilenum, "lens", strGlaficLensparams(i, 0), strGlaficLensparams(i, 1), strGlaficLensparams(i, 2), strGlaficLensparams(i, 3), strGlaficLensparams(i, 4), strGlaficLensparams(i, 5), strGlaficLensparams(i, 6), strGlaficLensparams(i, 7))
        Next i
        For i = 1 To intGlaficNExtsources
            PrintLine(Outfilenum, "extend", strGlaficExtsourceparams(i, 0), strGlaficExtsourceparams(i, 1), strGlaficExtsourceparams(i, 2), strGlaficExtsourceparams(i, 3), strGlaficExtsourceparams(i, 4), strGlaficExtsourceparams(i, 5))
        Next i
        For i = 1 To intGlaficNPoint
            PrintLine(Outfilenum, "point", strGlaficPointparams(i, 1), strGlaficPointparams(i, 2), strGlaficPointparams(i, 3))
        Next i
        PrintLine(Outfilenum, "end_startup")
        PrintLine(Outfilenum, "    ")

        'Write the optimization region
        If intGlaficOptimizeflag <> 0 Then
            PrintLine(Outfilenum, "## For optimizations")
            PrintLine(Outfilenum, "start_setopt")
            For i = 1 To intGlaficNlenses
                PrintLine(Outfilenum, strGlaficLensopt(i, 1), strGlaficLensopt(i, 2), strGlaficLensopt(i, 3), strGlaficLensopt(i, 4), strGlaficLensopt(i, 5), strGlaficLensopt(i, 6), strGlaficLensopt(i, 7))
            Next i
            For i = 1 To intGlaficNExtsources
                PrintLine(Outfilenum, strGlaficExtsourceopt(i, 1), strGlaficExtsourceopt(i, 2), strGlaficExtsourceopt(i, 3), strGlaficExtsourceopt(i, 4), strGlaficExtsourceopt(i, 5))
            Next i
            For i = 1 To intGlaficNPoint
                PrintLine(Outfilenum, strGlaficPointopt(i, 1), strGlaficPointopt(i, 2), strGlaficPointopt(i, 3))
            Next i
            PrintLine(Outfilenum, "end_setopt")
            PrintLine(Outfilenum, "  ")
        End If

        'Finally, give the commands for execution
        PrintLine(Outfilenum, "## execute commands")
        PrintLine(Outfilenum, "start_command")
        ' Commands are written as stored, one per line, before quit.
        For i = 1 To intGlaficNCommands
            PrintLine(Outfilenum, strGlaficCommands(i))
        Next i
        PrintLine(Outfilenum, "quit")
        FileClose(Outfilenum)
        MadeGlafic = True
        If Verbose = True Then MessageBox.Show("Glafic Model Written")
    End Sub
    Public Sub GlaficObsWrite()
        Dim Glaficobsfilenum As Integer
        Dim Glaficobsfilepath As String
        Dim obsstring(8) As String
        ' The name is kept in module-level Glaficobsfilename. For example, ModelName "A" gives
        ' obs_A.dat inside Filepath.
        Glaficobsfilename = "obs_" + ModelName + ".dat"
        Glaficobsfilepath = Filepath + "\" + Glaficobsfilename
        Glaficobsfilenum = FreeFile()
        FileOpen(Glaficobsfilenum, Glaficobsfilepath, OpenMode.Output)
        For i = 1 To intGlaficNPoint
            ' The header for each point gives its index, its image count and the first point
            ' parameter. The image count also bounds the row loop below.
            PrintLine(Glaficobsfilenum, i, intGlaficobsfile(i), strGlaficPointparams(i, 1))
            For j = 1 To intGlaficobsfile(i)
                ' Only slots 1 to 8 of obsstring are filled and printed; slot 0 is never used.
                For k = 1 To 8
                    obsstring(k) = strGlaficobsfile(i, j, k)
                Next k
                PrintLine(Glaficobsfilenum, obsstring(1), obsstring(2), obsstring(3), obsstring(4), obsstring(5), obsstring(6), obsstring(7), obsstring(8))
            Next j
        Next i
        ' The column legend comes after the data rows, not before them.
        PrintLine(Glaficobsfilenum, " ")
        PrintLine(Glaficobsfilenum, "# Hydralens file for " + ModelName)
        PrintLine(Glaficobsfilenum, "# x  y  f  errxy  errf   dt  errdt  parity")

        Glaficobsfile = True
        FileClose(Glaficobsfilenum)
        If Verbose = True Then MessageBox.Show("Glafic .obs File Written")
    End Sub
    Public Sub GravlensWrite()
        Outfilenum = FreeFile()
        FileOpen(Outfilenum, Outputfile, OpenMode.Output)
        PrintLine(Outfilenum, "## " + ModelName + " " + strVersion + " Generated Model for Gravlens / Lensmodel")
        If Not strModelgenerated = "" Then PrintLine(Outfilenum, "## Translated from " & strModelgenerated & " by HydraLens")
        PrintLine(Outfilenum, "## Primary Parameters")
        For i = 0 To 5
            ' An asterisk marks an unset primary parameter, and it is left out of the file.
            If (strGravlensPrimparamvalues(i) = "*") Then
                Continue For
            End If
            PrintLine(Outfilenum, "set " & strGravlensPrimparams(i) & " = " & strGravlensPrimparamvalues(i))
        Next i
        PrintLine(Outfilenum, "   ")

        If intGravlensNSecondary > 0 Then
            'Write the secondary parameters
            PrintLine(Outfilenum, "##Secondary Parameters")
            For i As Integer = 0 To intGravlensNSecondary - 1
                ' An entry named data is written as "data <value>". Every other entry becomes a
                ' set statement. Indices here start at 0, unlike most loops in this module.
                If strGravlensSecondaryparams(i) = "data" Then
                    PrintLine(Outfilenum, "data " & strGravlensSecondaryparamvalues(i))
                Else
                    PrintLine(Outfilenum, "set " & strGravlensSecondaryparams(i) & " = " & strGravlensSecondaryparamvalues(i))
                End If
            Next i
        End If
        PrintLine(Outfilenum, "   ")
        PrintLine(Outfilenum, "##Lens Models and Optimization")
        PrintLine(Outfilenum, "##model       mass          x             y          ellip       angle           shear            angle                                    alpha")
        ' The startup line gives the number of galaxies and models. The two loops below each walk
        ' galaxies in the outer loop and models in the inner loop, so the n-th optimization row
        ' goes with the n-th lens row.
        PrintLine(Outfilenum, "startup" & "  " & Convert.ToString(intNGravlensgalaxies) + "   " + Convert.ToString(intNGravlensmodels))
        For i = 1 To intNGravlensgalaxies
            For j = 1 To intNGravlensmodels
                PrintLine(Outfilenum, strGravlensLensparams(i, j, 0), strGravlensLensparams(i, j, 1), strGravlensLensparams(i, j, 2), strGravlensLensparams(i, j, 3), strGravlensLensparams(i, j, 4), strGravlensLensparams(i, j, 5), strGravlensLensparams(i, j, 6), strGravlensLensparams(i, j, 7), strGravlensLensparams(i, j, 8), strGravlensLensparams(i, j, 9), strGravlensLensparams(i, j, 10))
            Next j
        Next i
        For i = 1 To intNGravlensgalaxies
            For j = 1 To intNGravlensmodels
                PrintLine(Outfilenum, strGravlensLensopt(i, j, 1), strGravlensLensopt(i, j, 2), strGravlensLensopt(i, j, 3), strGravlensLensopt(i, j, 4), strGravlensLensopt(i, j, 5), strGravlensLensopt(i, j, 6), strGravlensLensopt(i, j, 7), strGravlensLensopt(i, j, 8), strGravlensLensopt(i, j, 9), strGravlensLensopt(i, j, 10))
            Next j
        Next i
        PrintLine(Outfilenum, "   ")


        PrintLine(Outfilenum, "##Commands")
        For i = 1 To intGravlensNCommands
            PrintLine(Outfilenum, strGravlensCommand(i) & " " & strGravlensCommandParams(i))
        Next i
        PrintLine(Outfilenum, "quit")
        FileClose(Outfilenum)
        MadeGravlens = True
        ' This message is shown whatever Verbose says, unlike the other writers.
        MessageBox.Show("Lensmodel Model Written. Don't forget to edit with gedit and vi before use!!")
        'At this point, also write a data file
        If Gravlensdatafile = False Then
            Exit Sub
        End If
        GravLensDataWrite()
    End Sub

    Public Sub GravLensDataWrite()
        PrintLine(GravLensDatafilenum, "## " + ModelName + " " + strVersion + " lensmodel Data File")
        PrintLine(GravLensDatafilenum, "#There are " + Convert.ToString(GravlensNGalaxies) + " Galaxies")
        PrintLine(GravLensDatafilenum, Convert.ToString(GravlensNGalaxies))
        ' Each galaxy takes four lines: three fields, then three pairs, from columns 1 to 9.
        For i = 1 To GravlensNGalaxies
            PrintLine(GravLensDatafilenum, strGravlensGals(i, 1), strGravlensGals(i, 2), strGravlensGals(i, 3))
            PrintLine(GravLensDatafilenum, strGravlensGals(i, 4), strGravlensGals(i, 5))
            PrintLine(GravLensDatafilenum, strGravlensGals(i, 6), strGravlensGals(i, 7))
            PrintLine(GravLensDatafilenum, strGravlensGals(i, 8), strGravlensGals(i, 9))
        Next i
        PrintLine(GravLensDatafilenum, "#There are " + Convert.ToString(GravlensNSources) + " Sources")
        PrintLine(GravLensDatafilenum, Convert.ToString(GravlensNSources))
        PrintLine(GravLensDatafilenum, "#   x          y           flux         sig(x)          sig(f)        tdel        sig(t)")
        ' Each source writes a comment, then its image count on its own line, then one
        ' seven-column row per image. The rows follow the legend printed above.
        For j = 1 To GravlensNSources
            PrintLine(GravLensDatafilenum, "#There are " + Convert.ToString(GravlensImages(j)) + " images")
            PrintLine(GravLensDatafilenum, Convert.ToString(GravlensImages(j)))
            For k = 1 To GravlensImages(j)
                PrintLine(GravLensDatafilenum, strGravlensSources(j, k, 1), strGravlensSources(j, k, 2), strGravlensSources(j, k, 3), strGravlensSources(j, k, 4), strGravlensSources(j, k, 5), strGravlensSources(j, k, 6), strGravlensSources(j, k, 7))
            Next k
        Next j
        If Verbose = True Then MessageBox.Show("lensmodel Data File Written")
        ' The file is closed only after the optional message box. MadeGravlens is set again here
        ' even though GravlensWrite has already set it.
        FileClose(GravLensDatafilenum)
        MadeGravlens = True
    End Sub

    Public Sub LensToolWrite()
        Dim Params As String
        Dim Numstring As String
        Params = "   "
        Outfilenum = FreeFile()
        FileOpen(Outfilenum, Outputfile, OpenMode.Output)
        PrintLine(Outfilenum, "# " + ModelName + " Lenstool Model Generated by " + strVersion)
        ' A translated model gets this line with the version string; the source model's name is
        ' not written.
        If Not strModelgenerated = "" Then PrintLine(Outfilenum, "## Translated by " & strVersion)
        'If the profile is alan, ignore parameters
        For i = 1 To intLenstoolNPrimary
            ' A block whose entry at (i, 0, 1) is alan is skipped entirely, including its header
            ' and end line.
            If strLenstoolParams(i, 0, 1) = "alan" Then Continue For
            'If the profile is limit, choose potential or limit
            If i = 3 Then
                If intLenstoolPotential = 0 Then
                    Continue For
                ElseIf intLenstoolPotential > 1 Then
                    ' This overwrites the shared header array, so a write with one potential puts
                    ' the 01 headers back.
                    strLenstoolPrimary(3) = "potentiel 02"
                    strLenstoolPrimary(4) = "limit 02"
                Else
                    strLenstoolPrimary(3) = "potentiel 01"
                    strLenstoolPrimary(4) = "limit 01"
                End If
            End If
            If i = 4 Then
                If intLenstoolPotential = 0 Then
                    Continue For
                End If
            End If
            PrintLine(Outfilenum, strLenstoolPrimary(i))
            ' Each block holds at most 20 parameter rows. Column 1 is tested before column 0, so a
            ' row with an asterisk in both columns is skipped rather than ending the block. The
            ' loop then goes on to later rows.
            For j = 1 To 20
                'Loop through the parameters
                If strLenstoolParams(i, j, 1) = "*" Then Continue For
                If strLenstoolParams(i, j, 0) = "*" Then Exit For
                ' The row is rebuilt from its name in column 0 plus columns 1 to 6, with each
                ' asterisk printed as a blank. For example, name p with 2 in column 1 and
                ' asterisks elsewhere gives "   p   2" followed by five blank fields.
                Params = "   " + strLenstoolParams(i, j, 0)
                For k = 1 To 6
                    Numstring = strLenstoolParams(i, j, k)
                    If Numstring = "*" Then Numstring = " "
                    Params = Params + "   " + Numstring
                Next k
                PrintLine(Outfilenum, Params)
            Next j
            ' Every block that is written is closed with its own end line, and the whole file ends
            ' with fini.
            PrintLine(Outfilenum, "   " & "end")
        Next i
        PrintLine(Outfilenum, "fini")
        FileClose(Outfilenum)
        MessageBox.Show("LensTool Model Written. Don't forget to edit with gedit and vi before use!!")
        MadeLenstool = True
    End Sub

    Public Sub LenstoolcatWrite()
        FullModelname = "Lenstool" & ModelName
        ' The catalogue goes to Filepath\Lenstool<ModelName>.cat. It uses its own file number,
        ' Outfilenum2, so Outfilenum is left alone.
        Outputfile2 = Filepath & "\" & FullModelname & ".cat"
        Outfilenum2 = FreeFile()
        FileOpen(Outfilenum2, Outputfile2, OpenMode.Output)
        PrintLine(Outfilenum2, "# " + ModelName + " Lenstool Image file generated by " + strVersion)
        For j = 1 To intLenstoolNSources  'Cycle through the sources
            ' The column legend is repeated before each source's images.
            PrintLine(Outfilenum2, "# ID            x             y           a              b          theta           Z")
            For i = 1 To intLenstoolNImages(j)   'Cycle through the images
                ' The image ID is built from the source index and strAlphabet(i), and written back
                ' into column 1 of the array. For example, source 2, image 3 gets "2" followed by
                ' strAlphabet(3). Any earlier value in that column is overwritten.
                strlenstoolImageparams(j, i, 1) = Convert.ToString(j) + strAlphabet(i)
                PrintLine(Outfilenum2, strlenstoolImageparams(j, i, 1), strlenstoolImageparams(j, i, 2), strlenstoolImageparams(j, i, 3), strlenstoolImageparams(j, i, 4), strlenstoolImageparams(j, i, 5), strlenstoolImageparams(j, i, 6), strlenstoolImageparams(j, i, 7), strlenstoolImageparams(j, i, 8))
            Next i
        Next j
        FileClose(Outfilenum2)
        If Verbose = True Then MessageBox.Show("Lenstool Cat File Written")
    End Sub
End Module
