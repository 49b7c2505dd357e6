''' <summary>
''' Reads model text already held in strModel (indices 0 to intModellines) in one of four
''' lens-modelling input formats and spreads its values into shared arrays and scalars such as
''' zlens, zsource, omega, lambda, h0 and ModelName. Each parser first collapses runs of spaces so
''' that Split on one space yields clean tokens. It then scans keyword lines by their first or
''' second token. The Glafic, Lenstool and Lensmodel parsers can also open a companion data file
''' named in the model, relative to strInputfilepath, and load its rows into arrays. Callers must
''' fill strModel, intModellines and strInputfilepath first, and each sub shows a completion message
''' when Verbose is set.
''' </summary>
Module modParse

    Public Sub ParsePixelens()

        Dim intloop As Integer
        Dim strArray() As String

        ' Split replaces this array with one sized to each line's tokens, so the declared length
        ' of 101 does not bound the lines.
        Dim strFirstParameters(100) As String

        'Parse Pixelens model

        For intloop = 0 To 12

            ' Resets the 13 secondary slots to a single space, so a keyword absent from this model
            ' leaves a blank instead of whatever an earlier parse stored.
            strPixelensSecparams(intloop) = " "
            strPixelensSecparamvalues(intloop) = " "

        Next intloop

        'get rid of double empty spaces

        For intloop = 0 To intModellines

            ' One Replace pass only halves a run of spaces, so it repeats until none are left;
            ' five spaces go to 3, then 2, then 1.
            While (InStr(1, strModel(intloop), "  ", 0) > 0)
                strModel(intloop) = Replace(strModel(intloop), "  ", " ")
            End While

        Next intloop

        ' Dispatches on the first token; the value is the second token, except for redshifts and
        ' cosm, which also take a third.
        For intloop = 0 To intModellines

            strFirstParameters = Split(strModel(intloop), " ")

            If strFirstParameters(0) = "object" Then

                strPixelensPrimparams(0) = "object"
                strPixelensPrimparamvalues(0) = strFirstParameters(1)
                ModelName = strPixelensPrimparamvalues(0)

            ElseIf strFirstParameters(0) = "pixrad" Then

                strPixelensPrimparams(1) = "pixrad"
                strPixelensPrimparamvalues(1) = strFirstParameters(1)

            ElseIf strFirstParameters(0) = "zlens" Then

                strPixelensPrimparams(2) = "zlens"
                strPixelensPrimparamvalues(2) = strFirstParameters(1)
                zlens = strFirstParameters(1)

            ElseIf strFirstParameters(0) = "redshifts" Then

                ' Shares primary slot 2 with zlens, so if a model has both keywords, whichever
                ' comes later wins; the source redshift goes to secondary slot 0.
                strPixelensPrimparams(2) = "redshifts"
                strPixelensPrimparamvalues(2) = strFirstParameters(1)

                strPixelensSecparamvalues(0) = strFirstParameters(2)
                zlens = strFirstParameters(1)
                zsource = strFirstParameters(2)
                strPixelensSecparams(0) = "redshifts"

            ElseIf strFirstParameters(0) = "g" Then

                strPixelensSecparams(1) = "g"
                strPixelensSecparamvalues(1) = strFirstParameters(1)

            ElseIf strFirstParameters(0) = "minsteep" Then

                strPixelensSecparams(2) = "minsteep"
                strPixelensSecparamvalues(2) = strFirstParameters(1)


            ElseIf strFirstParameters(0) = "shear" Then

                strPixelensSecparams(3) = "shear"
                strPixelensSecparamvalues(3) = strFirstParameters(1)


            ElseIf strFirstParameters(0) = "symm" Then

                strPixelensSecparams(4) = "symm"
                strPixelensSecparamvalues(4) = strFirstParameters(1)

            ElseIf strFirstParameters(0) = "maprad" Then

                strPixelensSecparams(5) = "maprad"
                strPixelensSecparamvalues(5) = strFirstParameters(1)

            ElseIf strFirstParameters(0) = "models" Then

                strPixelensSecparams(6) = "models"
                strPixelensSecparamvalues(6) = strFirstParameters(1)

            ElseIf strFirstParameters(0) = "maxsteep" Then

                strPixelensSecparams(7) = "maxsteep"
                strPixelensSecparamvalues(7) = strFirstParameters(1)

            ElseIf strFirstParameters(0) = "kann" Then

                strPixelensSecparams(8) = "kann"
                strPixelensSecparamvalues(8) = strFirstParameters(1)

            ElseIf strFirstParameters(0) = "cosm" Then

                ' A cosm line holds two values, so it fills secondary slots 9 and 10 under the
                ' names omega-m and omega-l.
                strPixelensSecparams(9) = "omega-m"
                strPixelensSecparamvalues(9) = strFirstParameters(1)
                strPixelensSecparams(10) = "omega-l"
                strPixelensSecparamvalues(10) = strFirstParameters(2)

            ElseIf strFirstParameters(0) = "multi" Then

                ' Leaves the scan with intloop still on the keyword line, so the image block reads
                ' the lines after it; any keywords that follow are never parsed.
                GoTo LABELMULTI

            ElseIf strFirstParameters(0) = "double" Then

                GoTo LABELDOUBLE

            ElseIf strFirstParameters(0) = "quad" Then

                GoTo LABELQUAD

            End If

        Next intloop

        ' A model with none of the image keywords has no model type, which the translations report.
        strPixelensModeltype = ""
        GoTo LABELEND

        Dim n As Integer
        Dim j As Integer

LABELDOUBLE:

        strPixelensModeltype = "double"

        ' A double takes the next two lines: x and y of the first image, then x, y and a third
        ' token stored as Dt2 for the second.
        intloop = intloop + 1
        strArray = Split(strModel(intloop), " ")
        strPixelensX1 = strArray(0)
        strPixelensY1 = strArray(1)
        intloop = intloop + 1
        strArray = Split(strModel(intloop), " ")
        strPixelensX2 = strArray(0)
        strPixelensY2 = strArray(1)
        strPixelensDt2 = strArray(2)

        GoTo LABELEND

LABELQUAD:

        ' A quad reads four following lines; only the first has no third token taken, while lines
        ' two to four supply Dt2, Dt3 and Dt4.
        strPixelensModeltype = "quad"

        intloop = intloop + 1
        strArray = Split(strModel(intloop), " ")
        strPixelensX1 = strArray(0)
        strPixelensY1 = strArray(1)
        intloop = intloop + 1
        strArray = Split(strModel(intloop), " ")
        strPixelensX2 = strArray(0)
        strPixelensY2 = strArray(1)
        strPixelensDt2 = strArray(2)

        intloop = intloop + 1
        strArray = Split(strModel(intloop), " ")
        strPixelensX3 = strArray(0)
        strPixelensY3 = strArray(1)
        strPixelensDt3 = strArray(2)

        intloop = intloop + 1
        strArray = Split(strModel(intloop), " ")
        strPixelensX4 = strArray(0)
        strPixelensY4 = strArray(1)
        strPixelensDt4 = strArray(2)

        GoTo LABELEND

LABELMULTI:

        strPixelensModeltype = "multi"

        ' Each source block starts with a header line whose second token is its image count and
        ' whose third is stored as its redshift; zsource ends holding the last block's value.
        intNSource = 0

        Do
            intNSource = intNSource + 1

            ' Row 0 of each source keeps its header, with the redshift in column 0 and the image
            ' count in column 1; image rows start at row 1.
            strSource(intNSource, 0, 0) = strFirstParameters(2)
            strSource(intNSource, 0, 1) = strFirstParameters(1)
            zsource = strFirstParameters(2)

            ' Convert.ToInt16 throws on a count that is not a number, which ends the parse with an
            ' exception.
            n = Convert.ToInt16(strSource(intNSource, 0, 1))
            ' Each image line's first three tokens go to columns 1 to 3 of row j; for example, a
            ' count of 2 consumes the next two lines.
            For j = 1 To n
                intloop = intloop + 1
                strFirstParameters = Split(strModel(intloop), " ")
                strSource(intNSource, j, 1) = strFirstParameters(0)
                strSource(intNSource, j, 2) = strFirstParameters(1)
                strSource(intNSource, j, 3) = strFirstParameters(2)

            Next j

            ' Stops only when the last image line read sits at intModellines - 1; otherwise the
            ' next line is split and taken as the next source's header.
            If intloop = intModellines - 1 Then Exit Do
            intloop = intloop + 1
            strFirstParameters = Split(strModel(intloop), " ")

        Loop

LABELEND:

        If Verbose = True Then MessageBox.Show("Parsing of Pixelens Model Completed")

    End Sub


    Public Sub ParseGlafic()

        Dim intloop As Integer
        Dim intloop2 As Integer
        Dim m As Integer
        Dim i As Integer
        Dim strArray(100) As String

        Dim sinp As System.IO.StreamReader
        Dim isinp As Integer
        Dim flagcommands As Boolean


        'Parse Glafic Model

        flagcommands = False

        For intloop = 0 To intModellines

            While (InStr(1, strModel(intloop), "  ", 0) > 0)
                strModel(intloop) = Replace(strModel(intloop), "  ", " ")
            End While

        Next intloop


        ' Thirteen recognized primary keywords at fixed slots; every value starts as "*" so an
        ' absent keyword shows as "*", and prefix defaults to "default".
        strGlaficPrimparams(0) = "omega"
        strGlaficPrimparams(1) = "lambda"
        strGlaficPrimparams(2) = "hubble"
        strGlaficPrimparams(3) = "zl"
        strGlaficPrimparams(4) = "weos"
        strGlaficPrimparams(5) = "pix_ext"
        strGlaficPrimparams(6) = "pix_poi"
        strGlaficPrimparams(7) = "xmin"
        strGlaficPrimparams(8) = "ymin"
        strGlaficPrimparams(9) = "xmax"
        strGlaficPrimparams(10) = "ymax"
        strGlaficPrimparams(11) = "maxlev"
        strGlaficPrimparams(12) = "prefix"
        For intloop = 0 To 12
            strGlaficPrimparamvalues(intloop) = "*"
        Next


        strGlaficPrimparamvalues(12) = "default"

        intGlaficSecvalues = 0
        intGlaficNCommands = 0

        ' Two phases: before start_command, lines are keyword settings; after it, every line
        ' except quit is kept as a command.
        For intloop = 0 To intModellines

            strArray = Split(strModel(intloop), " ")

            ' An empty first token means a blank or indented line, which is skipped; checking it
            ' first keeps Substring from failing on an empty token.
            If strArray(0) = "" Then
            ElseIf strArray(0).Substring(0, 1) = "#" Then
            Else

                If flagcommands = False Then

                    For intloop2 = 0 To 12
                        ' A matched primary keyword takes the second token, and the search stops
                        ' at the first match.
                        If strArray(0) = strGlaficPrimparams(intloop2) Then
                            strGlaficPrimparamvalues(intloop2) = strArray(1)
                            Exit For
                        End If
                    Next intloop2

                    ' These options are appended in the order met to the 1-based secondary arrays;
                    ' a repeated keyword adds a second entry rather than replacing the first.
                    If strArray(0) = "chi2_splane" Then

                        intGlaficSecvalues = intGlaficSecvalues + 1
                        strGlaficSecparams(intGlaficSecvalues) = strArray(0)
                        strGlaficSecparamvalues(intGlaficSecvalues) = strArray(1)

                    ElseIf strArray(0) = "chi2_checknimg" Then

                        intGlaficSecvalues = intGlaficSecvalues + 1
                        strGlaficSecparams(intGlaficSecvalues) = strArray(0)
                        strGlaficSecparamvalues(intGlaficSecvalues) = strArray(1)

                    ElseIf strArray(0) = "chi2_restart" Then

                        intGlaficSecvalues = intGlaficSecvalues + 1
                        strGlaficSecparams(intGlaficSecvalues) = strArray(0)
                        strGlaficSecparamvalues(intGlaficSecvalues) = strArray(1)

                    ElseIf strArray(0) = "hvary" Then

                        intGlaficSecvalues = intGlaficSecvalues + 1
                        strGlaficSecparams(intGlaficSecvalues) = strArray(0)
                        strGlaficSecparamvalues(intGlaficSecvalues) = strArray(1)

                    ElseIf strArray(0) = "startup" Then

                        ' Counts pass through Single before landing in the integer fields, so a
                        ' value like 2.6 is rounded; token 1 is lenses, 2 extended sources, 3
                        ' point sources.
                        intGlaficNlenses = Convert.ToSingle(strArray(1))
                        intGlaficNPoint = Convert.ToSingle(strArray(3))
                        intGlaficNExtsources = Convert.ToSingle(strArray(2))


                    ElseIf strArray(0) = "lens" Then
                        ' Only lens slot 1 is filled, and the lens count is forced to 1, replacing
                        ' the startup figure; a second lens line overwrites the first.
                        strGlaficLensparams(1, 0) = strArray(1)
                        strGlaficLensparams(1, 1) = strArray(2)
                        strGlaficLensparams(1, 2) = strArray(3)
                        strGlaficLensparams(1, 3) = strArray(4)
                        strGlaficLensparams(1, 4) = strArray(5)
                        strGlaficLensparams(1, 5) = strArray(6)
                        strGlaficLensparams(1, 6) = strArray(7)
                        strGlaficLensparams(1, 7) = strArray(8)

                        intGlaficNlenses = 1

                    ElseIf strArray(0) = "point" Then

                        ' The first token after point is copied to zsource as well, and the point
                        ' count is forced to 1.
                        strGlaficPointparams(1, 1) = strArray(1)
                        strGlaficPointparams(1, 2) = strArray(2)
                        strGlaficPointparams(1, 3) = strArray(3)

                        intGlaficNPoint = 1
                        zsource = strArray(1)

                    ElseIf strArray(0) = "end_startup" Then


                    ElseIf strArray(0) = "start_setopt" Then

                    ElseIf strArray(0) = "end_setopt" Then
                    ElseIf strArray(0) = "start_command" Then

                        flagcommands = True

                    End If

                Else

                    If strArray(0) = "readobs_point" Then

                        ' Records the observation file path under strInputfilepath and also keeps
                        ' the command, rebuilt with two spaces between its tokens.
                        Glaficobsfile = True
                        Glaficobsinputfile = strInputfilepath & "\" & strArray(1)

                        intGlaficNCommands = intGlaficNCommands + 1
                        strGlaficCommands(intGlaficNCommands) = strArray(0) & "  " & strArray(1)

                    ElseIf strArray(0) = "quit" Then
                        ' quit ends the scan, so lines after it are ignored.
                        Exit For
                    Else

                        intGlaficNCommands = intGlaficNCommands + 1
                        ' Other commands are kept verbatim, already reduced to single spaces.
                        strGlaficCommands(intGlaficNCommands) = strModel(intloop)

                    End If

                End If

            End If

        Next intloop
        ' Slot 12 is prefix, 0 omega, 1 lambda, 3 zl and 2 hubble; any not given stay "*", or
        ' "default" for the name.
        ModelName = strGlaficPrimparamvalues(12)
        omega = strGlaficPrimparamvalues(0)
        lambda = strGlaficPrimparamvalues(1)
        zlens = strGlaficPrimparamvalues(3)
        h0 = strGlaficPrimparamvalues(2)

        If Glaficobsfile = False Then
        Else

            ' Reads every line until ReadLine returns Nothing; isinp ends as the line count, and
            ' slot isinp holds Nothing.
            sinp = New System.IO.StreamReader(Glaficobsinputfile)

            isinp = 0

            strGlaficobsinput(isinp) = sinp.ReadLine()
            Do While Not strGlaficobsinput(isinp) Is Nothing


                isinp = isinp + 1
                strGlaficobsinput(isinp) = sinp.ReadLine()

            Loop

            sinp.Close()
            sinp.Dispose()


            For intloop = 0 To isinp - 1
                While (InStr(1, strGlaficobsinput(intloop), "  ", 0) > 0)
                    strGlaficobsinput(intloop) = Replace(strGlaficobsinput(intloop), "  ", " ")
                End While

            Next intloop

            ' Finds the first line that is not blank or a comment and takes it as a header. With m
            ' fixed at 1, only that one source block is read before Exit Do.
            intloop = 0
            m = 1
            Do
                strArray = Split(strGlaficobsinput(intloop), " ")

                ' Blank lines and comment lines, indented or not, are passed over.
                If Trim(strGlaficobsinput(intloop)) = "" OrElse Trim(strGlaficobsinput(intloop)).StartsWith("#") Then
                Else
                    ' A header indented by one space splits with an empty first token, so every
                    ' token sits one place later; copying index 2 to index 1 recovers the count.
                    If strArray(0) = "" Then strArray(1) = strArray(2)

                    intGlaficobsfile(m) = Convert.ToSingle(strArray(1))

                    ' Each of the next count lines must hold at least eight tokens, stored in
                    ' slots 1 to 8; for example, a count of 4 reads four rows.
                    For intloop2 = 1 To Convert.ToSingle(strArray(1))
                        intloop = intloop + 1
                        strArray = Split(strGlaficobsinput(intloop), " ")
                        For i = 0 To 7
                            strGlaficobsfile(m, intloop2, i + 1) = strArray(i)

                        Next i
                    Next

                    Exit Do
                End If

                intloop = intloop + 1

                ' Ends the search if the file holds only blank or comment lines.
                If intloop = isinp Then
                    Exit Do

                End If
            Loop

        End If

        If Verbose = True Then MessageBox.Show("Parsing of Glafic Model Completed")


    End Sub

    Public Sub ParseLenstool()

        Dim intloop As Integer
        Dim intloop2 As Integer
        ' c_l is the current section index, k the row within that section, and intImage the images
        ' counted so far for the current source.
        Dim c_l, intImage, k As Integer
        Dim strArray(100) As String
        Dim strName As String
        Dim sinp As System.IO.StreamReader
        Dim isinp As Integer


        For intloop = 0 To intModellines

            While (InStr(1, strModel(intloop), "  ", 0) > 0)
                strModel(intloop) = Replace(strModel(intloop), "  ", " ")
            End While

        Next intloop

        'parse LenseTool model
        c_l = 0
        intloop = 0
        k = 0

        ' Indented lines split with an empty first token and carry a section's parameters;
        ' unindented lines open a section, and fini ends the model.
        Do
            strArray = Split(strModel(intloop), " ")

            strName = ""
            If strArray(0) = "" Then
                ' An indented line with only a keyword is skipped here; it falls through to the
                ' blank-line branch below and then advances.
                If strArray.Count() <= 2 Then
                Else
                    ' Value tokens from index 2 on are joined, each preceded by five spaces, so "
                    ' z_lens 0.3" stores "     0.3".
                    For intloop2 = 2 To strArray.Count() - 1
                        strName = strName & "     " & strArray(intloop2)
                    Next intloop2

                    k = k + 1

                    ' An end row is stored as "*" in the key column, marking where the section's
                    ' rows stop.
                    If strArray(1) = "end" Then
                        strLenstoolParams(c_l, k, 0) = "*"
                    Else

                        If strArray(1) = "z_lens" Then
                            zlens = strArray(2)
                        End If

                        If strArray(1) = "omegaM" Then
                            omega = strArray(2)
                        End If

                        If strArray(1) = "omegaX" Then
                            lambda = strArray(2)
                        End If

                        If strArray(1) = "z_source" Then
                            zsource = strArray(2)
                        End If

                        If strArray(1) = "image" Then
                            ' The image line's fourth token is taken as the catalogue file name,
                            ' opened once the model has been read.
                            strLenstoolcatfile = strArray(3)
                        End If

                        If strArray(1) = "H0" Then
                            ' H0 is stored divided by 100 as text; for example, 70 becomes "0.7".
                            h0 = Convert.ToString(Convert.ToSingle(strArray(2)) / 100)
                        End If


                        ' Every parameter row, including the ones copied to shared scalars above,
                        ' is also kept as row k of section c_l.
                        strLenstoolParams(c_l, k, 0) = strArray(1)
                        strLenstoolParams(c_l, k, 1) = strName

                    End If

                    ' Restarts the loop directly, bypassing the end-of-lines test below, so an
                    ' indented line never ends parsing; a later unindented line such as fini must
                    ' do that.
                    intloop = intloop + 1

                    Continue Do

                End If
            End If

            If strArray(0) = "" Then
            ElseIf strArray(0).Substring(0, 1) = "#" Then
            ElseIf strArray(0) = "fini" Then
                Exit Do

            Else

                ' A section header resets the row counter; potentiel maps to section 3, limit to
                ' 4, and other names to their index in strLenstoolPrimary.
                k = 0

                If strArray(0) = "potentiel" Then

                    intLenstoolPotential = 1
                    strLenstoolParams(3, 0, 1) = " "
                    c_l = 3

                ElseIf strArray(0) = "limit" Then

                    strLenstoolParams(4, 0, 1) = " "
                    c_l = 4

                Else

                    For intloop2 = 1 To intLenstoolNPrimary

                        ' A name that matches nothing leaves c_l unchanged, so that header's rows
                        ' overwrite the previous section starting from row 1.
                        If strArray(0) = strLenstoolPrimary(intloop2) Then

                            strLenstoolParams(intloop2, 0, 1) = " "
                            c_l = intloop2

                        End If

                    Next intloop2

                End If
            End If

            intloop = intloop + 1
            If intloop > intModellines Then Exit Do

        Loop

        ' The catalogue is opened unconditionally, so the model must name it in an image line.
        strLenstoolcatfile = strInputfilepath & "\" & strLenstoolcatfile

        sinp = New System.IO.StreamReader(strLenstoolcatfile)

        isinp = 0

        strLenstooldatainput(isinp) = sinp.ReadLine()
        Do While Not strLenstooldatainput(isinp) Is Nothing

            isinp = isinp + 1
            strLenstooldatainput(isinp) = sinp.ReadLine()

        Loop

        sinp.Close()
        sinp.Dispose()

        For intloop = 0 To isinp - 1
            While (InStr(1, strLenstooldatainput(intloop), "  ", 0) > 0)
                strLenstooldatainput(intloop) = Replace(strLenstooldatainput(intloop), "  ", " ")
            End While

        Next intloop

        intloop = 0
        intLenstoolNSources = 0

        ' Clears image counts for sources 1 to 50 before the catalogue is counted.
        For intloop2 = 1 To 50
            intLenstoolNImages(intloop2) = 0
        Next intloop2

        Dim strLastSourceid As String = "*"
        Dim strSourceid As String

        'read input lenstool image file

        Do
            strArray = Split(strLenstooldatainput(intloop), " ")
            If strArray(0) = "" Then
            ElseIf strArray(0).Substring(0, 1) = "#" Then
            Else
                ' A new source starts whenever the source number, the digits that lead the image
                ' id (or its first character when it has none), differs from the previous row's.
                ' For example, ids 1.1, 1.2, 10.1 give two sources with 2 and 1 images.
                strSourceid = New String(strArray(0).TakeWhile(AddressOf Char.IsDigit).ToArray())
                If strSourceid = "" Then strSourceid = strArray(0).Substring(0, 1)
                If strSourceid <> strLastSourceid Then

                    ' Closes off the previous source's image count before a new source is
                    ' numbered; the first source has none to close.
                    If intLenstoolNSources > 0 Then intLenstoolNImages(intLenstoolNSources) = intImage
                    intLenstoolNSources = intLenstoolNSources + 1

                    intImage = 0
                    strLastSourceid = strSourceid

                End If

                intImage = intImage + 1
                ' Each row's first eight tokens go to slots 1 to 8 of the current source and
                ' image.
                For intloop2 = 0 To 7
                    strlenstoolImageparams(intLenstoolNSources, intImage, intloop2 + 1) = strArray(intloop2)
                Next intloop2

            End If
            intloop = intloop + 1

            ' When the rows run out, the final source's count is stored, since no later id change
            ' will store it.
            If intloop >= isinp Then
                intLenstoolNImages(intLenstoolNSources) = intImage
                Exit Do
            End If

        Loop

        If Verbose = True Then MessageBox.Show("Parsing of LensTool Model Completed")

    End Sub

    Public Sub ParseLensmodel()

        Dim intloop As Integer
        Dim intloop2 As Integer
        Dim intloop3 As Integer
        Dim intloop4 As Integer
        Dim strArray(100) As String
        Dim strArray2(6) As String
        Dim sinp As System.IO.StreamReader
        Dim isinp As Integer


        For intloop = 0 To intModellines

            While (InStr(1, strModel(intloop), "  ", 0) > 0)
                strModel(intloop) = Replace(strModel(intloop), "  ", " ")
            End While

        Next intloop

        ' Six primary settings; values start as "*", and strArray2 lists six option names kept as
        ' secondary settings.
        strGravlensPrimparams(0) = "omega"
        strGravlensPrimparams(1) = "lambda"
        strGravlensPrimparams(2) = "hval"
        strGravlensPrimparams(3) = "hvale"
        strGravlensPrimparams(4) = "zlens"
        strGravlensPrimparams(5) = "zsrc"

        strArray2(0) = "omitcore"
        strArray2(1) = "chimode"
        strArray2(2) = "checkparity"
        strArray2(3) = "gridflag"
        strArray2(4) = "restart"
        strArray2(5) = "PAwrap"

        For intloop = 0 To 5
            strGravlensPrimparamvalues(intloop) = "*"

        Next intloop

        intGravlensNSecondary = 0
        intGravlensNCommands = 0
        intloop = 0

        Do
            strArray = Split(strModel(intloop), " ")

            If strArray(0) = "" Then
            ElseIf strArray(0).Substring(0, 1) = "#" Then
            Else
                ' A line with a single token skips the setting checks and goes to the command
                ' branch.
                If strArray.Count() = 1 Then
                Else
                    ' The second token names the setting and the fourth token is its value, two
                    ' places after the name.
                    For intloop2 = 0 To 5
                        If strArray(1) = strGravlensPrimparams(intloop2) Then
                            strGravlensPrimparamvalues(intloop2) = strArray(3)
                            GoTo NextLine
                        End If
                    Next intloop2

                    ' A data line names the data file by its second token; that name is also
                    ' appended to the 0-based secondary list.
                    If strArray(0) = "data" Then
                        Gravlensdatafile = True
                        strGravlensdatacommand = strArray(1)
                        strGravlensdatafile = strInputfilepath & "\" & strArray(1)

                        strGravlensSecondaryparams(intGravlensNSecondary) = strArray(0)
                        strGravlensSecondaryparamvalues(intGravlensNSecondary) = strArray(1)
                        intGravlensNSecondary = intGravlensNSecondary + 1
                        GoTo NextLine
                    End If


                    For intloop2 = 0 To 5
                        If strArray(1) = strArray2(intloop2) Then
                            strGravlensSecondaryparams(intGravlensNSecondary) = strArray(1)
                            strGravlensSecondaryparamvalues(intGravlensNSecondary) = strArray(3)
                            intGravlensNSecondary = intGravlensNSecondary + 1
                            GoTo NextLine
                        End If
                    Next intloop2

                End If

                ' Lines whose first token is 0 or 1 are ignored, and quit ends the scan.
                If strArray(0) = "0" Then
                ElseIf strArray(0) = "1" Then
                ElseIf strArray(0) = "quit" Then
                    Exit Do

                ElseIf strArray(0) = "startup" Then
                    ' startup gives the galaxy and model counts; each of the next galaxy lines
                    ' supplies 11 tokens, copied into every model slot, and that galaxy's option
                    ' flags are zeroed.
                    intNGravlensgalaxies = Convert.ToSingle(strArray(1))
                    intNGravlensmodels = Convert.ToSingle(strArray(2))

                    For intloop2 = 1 To intNGravlensgalaxies
                        intloop = intloop + 1
                        strArray = Split(strModel(intloop), " ")

                        For intloop3 = 1 To intNGravlensmodels
                            For intloop4 = 0 To 10
                                strGravlensLensparams(intloop2, intloop3, intloop4) = strArray(intloop4)
                            Next intloop4

                            For intloop4 = 1 To 10
                                strGravlensLensopt(intloop2, intloop3, intloop4) = 0

                            Next intloop4

                        Next intloop3

                    Next intloop2

                Else
                    ' Any other line is stored as a command, but only its first token is kept.
                    intGravlensNCommands = intGravlensNCommands + 1
                    strGravlensCommand(intGravlensNCommands) = strArray(0)

                End If


            End If
NextLine:
            intloop = intloop + 1

            ' The scan ends when intloop reaches intModellines, so the line at that index is never
            ' parsed, unlike the other parsers.
            If intloop = intModellines Then Exit Do

        Loop

        ' Settings not given remain "*"; h0 comes from hval and zsource from zsrc.
        omega = strGravlensPrimparamvalues(0)
        lambda = strGravlensPrimparamvalues(1)
        zlens = strGravlensPrimparamvalues(4)
        h0 = strGravlensPrimparamvalues(2)
        zsource = strGravlensPrimparamvalues(5)

        If Gravlensdatafile = False Then
        Else

            ' Loads the whole data file into strGravlensdatainput; isinp ends as the line count.
            sinp = New System.IO.StreamReader(strGravlensdatafile)

            isinp = 0
            strGravlensdatainput(isinp) = sinp.ReadLine()

            Do While Not strGravlensdatainput(isinp) Is Nothing
                isinp = isinp + 1
                strGravlensdatainput(isinp) = sinp.ReadLine()

            Loop

            sinp.Close()
            sinp.Dispose()


            For intloop = 0 To isinp - 1
                While (InStr(1, strGravlensdatainput(intloop), "  ", 0) > 0)
                    strGravlensdatainput(intloop) = Replace(strGravlensdatainput(intloop), "  ", " ")
                End While

            Next intloop

            intloop = 0

            ' Skips leading blank and comment lines; the first real line's first token is the
            ' galaxy count.
            Do
                strArray = Split(strGravlensdatainput(intloop), " ")
                If strArray(0) = "" Then
                    intloop = intloop + 1
                ElseIf strArray(0).Substring(0, 1) = "#" Then
                    intloop = intloop + 1
                Else
                    Exit Do
                End If
            Loop

            GravlensNGalaxies = Convert.ToSingle(strArray(0))
            ' Each galaxy uses four rows: three values and then three pairs, filling slots 1 to 9;
            ' two galaxies consume eight rows.
            For intloop2 = 1 To GravlensNGalaxies

                intloop = intloop + 1
                strArray = Split(strGravlensdatainput(intloop), " ")
                strGravlensGals(intloop2, 1) = strArray(0)
                strGravlensGals(intloop2, 2) = strArray(1)
                strGravlensGals(intloop2, 3) = strArray(2)

                intloop = intloop + 1
                strArray = Split(strGravlensdatainput(intloop), " ")
                strGravlensGals(intloop2, 4) = strArray(0)
                strGravlensGals(intloop2, 5) = strArray(1)

                intloop = intloop + 1
                strArray = Split(strGravlensdatainput(intloop), " ")
                strGravlensGals(intloop2, 6) = strArray(0)
                strGravlensGals(intloop2, 7) = strArray(1)

                intloop = intloop + 1
                strArray = Split(strGravlensdatainput(intloop), " ")
                strGravlensGals(intloop2, 8) = strArray(0)
                strGravlensGals(intloop2, 9) = strArray(1)

            Next intloop2
            ' Advances before testing, so the search starts after the last galaxy row and finds
            ' the source count line.
            Do
                intloop = intloop + 1
                strArray = Split(strGravlensdatainput(intloop), " ")
                If strArray(0) = "" Then
                ElseIf strArray(0).Substring(0, 1) = "#" Then
                Else
                    Exit Do
                End If
            Loop


            GravlensNSources = Convert.ToSingle(strArray(0))
            Dim count As Integer
            For intloop2 = 1 To GravlensNSources
                ' Blank and comment lines are skipped before each source's image count, but not
                ' between its image rows.
                Do
                    intloop = intloop + 1
                    strArray = Split(strGravlensdatainput(intloop), " ")
                    If strArray(0) = "" Then
                    ElseIf strArray(0).Substring(0, 1) = "#" Then
                    Else
                        Exit Do
                    End If
                Loop


                GravlensImages(intloop2) = Convert.ToSingle(strArray(0))
                count = GravlensImages(intloop2)

                ' Each image row needs at least seven tokens, stored in slots 1 to 7; for example,
                ' a count of 4 reads the four lines that follow.
                For intloop3 = 1 To count
                    intloop = intloop + 1
                    strArray = Split(strGravlensdatainput(intloop), " ")
                    strGravlensSources(intloop2, intloop3, 1) = strArray(0)
                    strGravlensSources(intloop2, intloop3, 2) = strArray(1)
                    strGravlensSources(intloop2, intloop3, 3) = strArray(2)
                    strGravlensSources(intloop2, intloop3, 4) = strArray(3)
                    strGravlensSources(intloop2, intloop3, 5) = strArray(4)
                    strGravlensSources(intloop2, intloop3, 6) = strArray(5)
                    strGravlensSources(intloop2, intloop3, 7) = strArray(6)

                Next intloop3

            Next intloop2

        End If

        If Verbose = True Then MessageBox.Show("Parsing of Lensmodel Completed")

    End Sub

End Module
