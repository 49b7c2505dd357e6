''' <summary>
''' Translates a lens model held in the shared modData arrays from one of four layouts (Pixelens,
''' Glafic, lensmodel or Gravlens, and Lenstool) into another, with one routine for each ordered
''' pair of the four. Each routine reads the source layout's arrays and the shared scalars zlens,
''' zsource, omega, lambda and h0, then fills the target's arrays and counters. It also sets
''' FullModelname and Outputfile to name the file to be written. Several routines fill the per-image
''' rows first and then call GlaficObsWrite, GravLensDataWrite or LenstoolcatWrite, so the writer
''' sees complete rows. The routines that start from Pixelens stop with TransError set when the
''' model type is not one of the three they know.
''' </summary>
Module modTranslate
    ''' <summary>
    ''' Builds a Glafic model from a Pixelens one. Positions and redshifts come from the Pixelens
    ''' arrays. The lens is always one default sie entry with every optimisation flag off. Cosmology
    ''' falls back to 0.26 and 0.74 when the Pixelens cosm values are a single space. The obs arrays
    ''' are filled and written through GlaficObsWrite before the lens, cosmology and command arrays
    ''' are set.
    ''' </summary>
    Public Sub TransPixlenstoGlafic()


        ' FullModelname is reused further down as the prefix value at index 12, so it must be set
        ' first. For a ModelName of X, the prefix is GlaficX and the output is GlaficX.input in
        ' Filepath.
        modData.FullModelname = "Glafic" & modData.ModelName
        modData.Outputfile = modData.Filepath & "\" & modData.FullModelname & ".input"

        Dim i As Integer
        Dim j As Integer
        Dim jj As Integer
        Dim k As Integer

        'French Guiana section Re-written 26may2012
        If modData.strPixelensModeltype = "double" Then
            ' Double model: one point source with two images. The second obs index is the image (1
            ' or 2) and the third is the column. Columns 1 and 2 hold x and y, columns 3 to 7 get
            ' 0.00 as text, and column 8 gets 0.
            modData.intGlaficNPoint = 1
            modData.intGlaficobsfile(1) = 2

            ' Point parameter 1 is the source redshift, taken here from the shared zsource.
            ' Parameters 2 and 3 are filled with 0.00.
            modData.strGlaficPointparams(1, 1) = modData.zsource
            modData.strGlaficPointparams(1, 2) = "0.00"
            modData.strGlaficPointparams(1, 3) = "0.00"

            ' Columns 3 to 7 are filled for both image rows, so none of these slots keeps a value
            ' from an earlier translation.
            For jj = 3 To 7
                modData.strGlaficobsfile(1, 1, jj) = "0.00"
                modData.strGlaficobsfile(1, 2, jj) = "0.00"
            Next
            modData.strGlaficobsfile(1, 1, 8) = "0"
            modData.strGlaficobsfile(1, 2, 8) = "0"
            ' Only the x and y columns carry Pixelens data. The fixed scalars strPixelensX1 to
            ' strPixelensY2 supply the two image positions.
            modData.strGlaficobsfile(1, 1, 1) = modData.strPixelensX1
            modData.strGlaficobsfile(1, 1, 2) = modData.strPixelensY1
            modData.strGlaficobsfile(1, 2, 1) = modData.strPixelensX2
            modData.strGlaficobsfile(1, 2, 2) = modData.strPixelensY2

            ' The obs arrays and intGlaficobsfile must be complete before this call. The lens,
            ' cosmology and command arrays are filled only after it returns.
            GlaficObsWrite()
        ElseIf modData.strPixelensModeltype = "quad" Then
            ' Quad model: the same layout as the double case, with four image rows. Each row takes
            ' its x and y from the matching strPixelensXn and strPixelensYn scalar.
            modData.intGlaficNPoint = 1
            modData.intGlaficobsfile(1) = 4
            modData.strGlaficPointparams(1, 1) = modData.zsource
            modData.strGlaficPointparams(1, 2) = "0.00"
            modData.strGlaficPointparams(1, 3) = "0.00"

            For jj = 3 To 7
                modData.strGlaficobsfile(1, 1, jj) = "0.00"
                modData.strGlaficobsfile(1, 2, jj) = "0.00"
                modData.strGlaficobsfile(1, 3, jj) = "0.00"
                modData.strGlaficobsfile(1, 4, jj) = "0.00"
            Next
            modData.strGlaficobsfile(1, 1, 8) = "0"
            modData.strGlaficobsfile(1, 2, 8) = "0"
            modData.strGlaficobsfile(1, 3, 8) = "0"
            modData.strGlaficobsfile(1, 4, 8) = "0"
            modData.strGlaficobsfile(1, 1, 1) = modData.strPixelensX1
            modData.strGlaficobsfile(1, 1, 2) = modData.strPixelensY1
            modData.strGlaficobsfile(1, 2, 1) = modData.strPixelensX2
            modData.strGlaficobsfile(1, 2, 2) = modData.strPixelensY2
            modData.strGlaficobsfile(1, 3, 1) = modData.strPixelensX3
            modData.strGlaficobsfile(1, 3, 2) = modData.strPixelensY3
            modData.strGlaficobsfile(1, 4, 1) = modData.strPixelensX4
            modData.strGlaficobsfile(1, 4, 2) = modData.strPixelensY4

            GlaficObsWrite()
        ElseIf modData.strPixelensModeltype = "multi" Then

            ' Multi model: the number of point sources comes from intNSource. For each source i,
            ' strSource holds a header row j = 0 with the redshift in column 0 and the image count
            ' as text in column 1. Image rows j = 1 onwards follow, with x and y in columns 1 and
            ' 2.
            modData.intGlaficNPoint = modData.intNSource
            For i = 1 To modData.intGlaficNPoint
                ' The count is parsed with Convert.ToInt16, so a header that is not numeric throws
                ' here, before anything is written. A header of 3 means image rows 1 to 3 are
                ' copied below.
                modData.intGlaficobsfile(i) = Convert.ToInt16(modData.strSource(i, 0, 1))
                modData.strGlaficPointparams(i, 1) = modData.strSource(i, 0, 0)
                modData.strGlaficPointparams(i, 2) = "0.00"
                modData.strGlaficPointparams(i, 3) = "0.00"
            Next i

            'Each glafic source uses the redshift of the source from the fits.

            modData.zsource = modData.strGlaficPointparams(1, 1)

            ' For each source only rows 1 to intGlaficobsfile(i) are filled; rows past that count
            ' are left as they are. After these loops, zsource has already been replaced by the
            ' first source's redshift.
            For i = 1 To modData.intGlaficNPoint
                For j = 1 To modData.intGlaficobsfile(i)
                    For k = 3 To 7
                        modData.strGlaficobsfile(i, j, k) = "0.00"
                    Next k
                    modData.strGlaficobsfile(i, j, 8) = "0"
                    modData.strGlaficobsfile(i, j, 1) = modData.strSource(i, j, 1)
                    modData.strGlaficobsfile(i, j, 2) = modData.strSource(i, j, 2)
                Next j
            Next i
            ' Called once for all sources, after every source's rows are filled.
            GlaficObsWrite()

        Else
            ' Any model type other than the three exact strings lands here. TransError is set and
            ' the sub returns, so FullModelname and Outputfile keep their new values while the
            ' lens, cosmology and command arrays keep what they held before. Callers need to check
            ' TransError before writing output.
            MessageBox.Show("Unknown Model Type in Pixelens File")
            modData.TransError = True
            Exit Sub
        End If

        ' One lens, and a row of flags for it and for each point source, whatever the model type.
        modData.intGlaficNlenses = 1
        ' Fixed starting lens: type sie in column 0, 300 in column 1, and 0.00 in columns 2 to 7.
        ' No Pixelens lens data is carried over.
        modData.strGlaficLensparams(1, 0) = "sie"
        modData.strGlaficLensparams(1, 1) = "300"
        For jj = 2 To 7
            modData.strGlaficLensparams(1, jj) = "0.00"
        Next jj

        ' The optimisation flags are numeric zeros: seven for the lens here, and three for each
        ' point source in the next loop.
        modData.intGlaficOptimizeflag = 1
        For jj = 1 To 7
            modData.strGlaficLensopt(1, jj) = 0
        Next jj

        ' Runs to intGlaficNPoint, so in the multi case every source gets its own three zero
        ' flags.
        For i = 1 To modData.intGlaficNPoint
            For jj = 1 To 3
                modData.strGlaficPointopt(i, jj) = 0
            Next jj
        Next i

        ' Only a value that is exactly one space counts as missing. Any other value is copied into
        ' omega as it stands.
        If modData.strPixelensSecparamvalues(9) <> " " Then
            modData.strGlaficPrimparamvalues(0) = modData.strPixelensSecparamvalues(9)
        Else
            modData.strGlaficPrimparamvalues(0) = "0.26"
        End If
        ' The same rule applies to lambda at Pixelens index 10, with 0.74 as the default.
        If modData.strPixelensSecparamvalues(10) <> " " Then
            modData.strGlaficPrimparamvalues(1) = modData.strPixelensSecparamvalues(10)
        Else
            modData.strGlaficPrimparamvalues(1) = "0.74"
        End If
        ' The hubble value is fixed at 0.7000, whatever the Pixelens input holds.
        modData.strGlaficPrimparamvalues(2) = "0.7000"

        ' Values are indexed in parallel with the key names set below: index 3 pairs with zl and
        ' index 12 with prefix. Only the indexes matter, not the order in which these lines assign
        ' them.
        modData.strGlaficPrimparamvalues(3) = modData.zlens
        modData.strGlaficPrimparamvalues(12) = modData.FullModelname
        modData.strGlaficPrimparamvalues(4) = "-1.0"
        modData.strGlaficPrimparamvalues(5) = "0.1"
        modData.strGlaficPrimparamvalues(6) = "1.0"
        ' Values 7 to 10 pair with xmin, ymin, xmax and ymax below. That gives a box from -20 to
        ' 30 on each axis, 50 units wide.
        modData.strGlaficPrimparamvalues(7) = "-20.0"
        modData.strGlaficPrimparamvalues(8) = "-20.0"
        modData.strGlaficPrimparamvalues(9) = "30.0"
        modData.strGlaficPrimparamvalues(10) = "30.0"
        modData.strGlaficPrimparamvalues(11) = "5"


        ' Key names for the same thirteen indexes, 0 to 12, as the values above. The two arrays
        ' must stay aligned index for index.
        modData.strGlaficPrimparams(0) = "omega"
        modData.strGlaficPrimparams(1) = "lambda"
        modData.strGlaficPrimparams(2) = "hubble"
        modData.strGlaficPrimparams(3) = "zl"
        modData.strGlaficPrimparams(4) = "weos"
        modData.strGlaficPrimparams(5) = "pix_ext"
        modData.strGlaficPrimparams(6) = "pix_poi"
        modData.strGlaficPrimparams(7) = "xmin"
        modData.strGlaficPrimparams(8) = "ymin"
        modData.strGlaficPrimparams(9) = "xmax"
        modData.strGlaficPrimparams(10) = "ymax"
        modData.strGlaficPrimparams(11) = "maxlev"
        modData.strGlaficPrimparams(12) = "prefix"

        ' intGlaficSecvalues is both the next slot to fill and, at the end, the count. It starts
        ' at 1, is raised three times and ends at 4, with entries 1 to 4 filled and index 0
        ' unused.
        modData.intGlaficSecvalues = 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "chi2_splane"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "0"
        modData.intGlaficSecvalues = modData.intGlaficSecvalues + 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "chi2_checknimg"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "1"
        modData.intGlaficSecvalues = modData.intGlaficSecvalues + 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "chi2_restart"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "-1"
        modData.intGlaficSecvalues = modData.intGlaficSecvalues + 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "hvary"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "0"

        ' Six commands go in slots 1 to 6, matching intGlaficNCommands.
        modData.intGlaficNCommands = 6
        ' Uses whatever Glaficobsfilename holds when this line runs, which is after the
        ' GlaficObsWrite call above.
        modData.strGlaficCommands(1) = "readobs_point  " & modData.Glaficobsfilename
        modData.strGlaficCommands(2) = "optimize"
        ' In the multi case zsource was replaced with the first source's redshift, so this command
        ' uses that value. For double and quad it is the zsource loaded with the Pixelens model.
        modData.strGlaficCommands(3) = "calcein  " & modData.zsource
        modData.strGlaficCommands(4) = "calcmr" 'region
        modData.strGlaficCommands(5) = "calcimg"
        modData.strGlaficCommands(6) = "findimg" 'images


        ' The confirmation box appears only in verbose mode. The unknown-type message above is
        ' shown regardless.
        If modData.Verbose = True Then
            MessageBox.Show("Pixelens Model translated to Glafic")
        End If

    End Sub

    ''' <summary>
    ''' Builds a lensmodel model from a Pixelens one. The image data file is opened before the model
    ''' type is checked and filled through GravLensDataWrite from strGravlensSources. The main
    ''' input's cosmology, secondary settings, single alpha lens and two commands are filled after
    ''' that.
    ''' </summary>
    Public Sub TransPixelenstoGravlens()

        Dim i As Integer
        Dim j As Integer
        Dim jj As Integer
        Dim k As Integer

        Dim Datafilename As String
        Dim GravlensDatafilename As String
        ' The data file stem is lensmodel plus ModelName. For ModelName X, the data file is
        ' lensmodelX.dat and the main input is lensmodelX.input, both in Filepath. The data entry
        ' below names the .dat file without its path.
        Datafilename = "lensmodel" & modData.ModelName
        GravlensDatafilename = modData.Filepath & "\" & Datafilename & ".dat"
        ' FreeFile returns an unused file number, and FileOpen in Output mode creates or empties
        ' the file. The number is stored in modData rather than in a local.
        modData.GravLensDatafilenum = FreeFile()
        FileOpen(modData.GravLensDatafilenum, GravlensDatafilename, OpenMode.Output)

        modData.FullModelname = "lensmodel" & modData.ModelName
        modData.Outputfile = modData.Filepath & "\" & modData.FullModelname & ".input"

        ' One galaxy row. Columns 1 to 9 start at 0.0, then columns 5, 7 and 9 become 10000.0 and
        ' column 3 becomes 0.01. The row reads 0.0, 0.0, 0.01, 0.0, 10000.0, 0.0, 10000.0, 0.0,
        ' 10000.0.
        modData.GravlensNGalaxies = 1
        For jj = 1 To 9
            modData.strGravlensGals(1, jj) = "0.0"
        Next jj
        modData.strGravlensGals(1, 5) = "10000.0"
        modData.strGravlensGals(1, 7) = "10000.0"
        modData.strGravlensGals(1, 9) = "10000.0"
        modData.strGravlensGals(1, 3) = "0.01"

        'French Guiana section Re-written 9may2012
        If modData.strPixelensModeltype = "double" Then

            ' Source rows use the same columns as the Glafic obs arrays: 1 and 2 for x and y, and
            ' 3 to 7 set to 0.00. This layout has no column 8.
            modData.GravlensNSources = 1
            modData.GravlensImages(1) = 2
            For jj = 3 To 7
                modData.strGravlensSources(1, 1, jj) = "0.00"
                modData.strGravlensSources(1, 2, jj) = "0.00"
            Next
            modData.strGravlensSources(1, 1, 1) = modData.strPixelensX1
            modData.strGravlensSources(1, 1, 2) = modData.strPixelensY1
            modData.strGravlensSources(1, 2, 1) = modData.strPixelensX2
            modData.strGravlensSources(1, 2, 2) = modData.strPixelensY2
            ' GravLensDataWrite runs once GravlensNSources, GravlensImages and the source rows are
            ' set.
            GravLensDataWrite()
        ElseIf modData.strPixelensModeltype = "quad" Then
            modData.GravlensNSources = 1
            modData.GravlensImages(1) = 4
            For jj = 3 To 7
                modData.strGravlensSources(1, 1, jj) = "0.00"
                modData.strGravlensSources(1, 2, jj) = "0.00"
                modData.strGravlensSources(1, 3, jj) = "0.00"
                modData.strGravlensSources(1, 4, jj) = "0.00"
            Next
            modData.strGravlensSources(1, 1, 1) = modData.strPixelensX1
            modData.strGravlensSources(1, 1, 2) = modData.strPixelensY1
            modData.strGravlensSources(1, 2, 1) = modData.strPixelensX2
            modData.strGravlensSources(1, 2, 2) = modData.strPixelensY2
            modData.strGravlensSources(1, 3, 1) = modData.strPixelensX3
            modData.strGravlensSources(1, 3, 2) = modData.strPixelensY3
            modData.strGravlensSources(1, 4, 1) = modData.strPixelensX4
            modData.strGravlensSources(1, 4, 2) = modData.strPixelensY4

            GravLensDataWrite()
        ElseIf modData.strPixelensModeltype = "multi" Then
            modData.GravlensNSources = modData.intNSource
            For i = 1 To modData.GravlensNSources
                ' Image counts are parsed from each source's header text, as in the Glafic
                ' translation. All counts are read before any row is copied.
                modData.GravlensImages(i) = Convert.ToInt16(modData.strSource(i, 0, 1))
            Next
            For i = 1 To modData.GravlensNSources
                ' Only x and y reach the source rows. Each source's own redshift in strSource(i,
                ' 0, 0) is not used by this routine.
                For j = 1 To modData.GravlensImages(i)
                    For k = 3 To 7
                        modData.strGravlensSources(i, j, k) = "0.00"
                    Next k

                    modData.strGravlensSources(i, j, 1) = modData.strSource(i, j, 1)
                    modData.strGravlensSources(i, j, 2) = modData.strSource(i, j, 2)
                Next j
            Next i

            GravLensDataWrite()
        Else
            ' Unknown type: TransError is set and the sub returns before the cosmology and lens
            ' arrays are filled.
            MessageBox.Show("Unknown Model Type in Pixelens File")
            modData.TransError = True
            Exit Sub
        End If

        modData.strGravlensPrimparams(0) = "omega"
        modData.strGravlensPrimparams(1) = "lambda"
        ' The same missing-value rule as in the Glafic path: only an exact single space selects
        ' the default.
        If modData.strPixelensSecparamvalues(9) <> " " Then
            modData.strGravlensPrimparamvalues(0) = modData.strPixelensSecparamvalues(9)
        Else
            modData.strGravlensPrimparamvalues(0) = "0.26"
        End If
        If modData.strPixelensSecparamvalues(10) <> " " Then
            modData.strGravlensPrimparamvalues(1) = modData.strPixelensSecparamvalues(10)
        Else
            modData.strGravlensPrimparamvalues(1) = "0.74"
        End If
        modData.strGravlensPrimparams(2) = "hval"
        modData.strGravlensPrimparamvalues(2) = "0.700"
        ' hvale is fixed at 1.0e4 and hval at 0.700, independent of the input.
        modData.strGravlensPrimparams(3) = "hvale"
        modData.strGravlensPrimparamvalues(3) = "1.0e4"
        modData.strGravlensPrimparams(4) = "zlens"
        modData.strGravlensPrimparamvalues(4) = modData.zlens
        modData.strGravlensPrimparams(5) = "zsrc"
        ' zsrc is the single zsource scalar, even in the multi case.
        modData.strGravlensPrimparamvalues(5) = modData.zsource
        ' intGravlensNSecondary counts the filled entries. It is set to 1 with entry 0 and raised
        ' before each later entry. After gridflag at index 4 it reads 5, matching entries 0 to 4.
        modData.intGravlensNSecondary = 1
        modData.strGravlensSecondaryparams(0) = "omitcore"
        modData.strGravlensSecondaryparamvalues(0) = "0.05"
        modData.intGravlensNSecondary += 1
        modData.strGravlensSecondaryparams(1) = "data"
        ' The data entry gives the bare file name with .dat, matching the file opened above.
        modData.strGravlensSecondaryparamvalues(1) = Datafilename & ".dat"
        modData.intGravlensNSecondary += 1
        modData.strGravlensSecondaryparams(2) = "chimode"
        modData.strGravlensSecondaryparamvalues(2) = "0"
        modData.intGravlensNSecondary += 1
        modData.strGravlensSecondaryparams(3) = "checkparity"
        modData.strGravlensSecondaryparamvalues(3) = "0"
        modData.intGravlensNSecondary += 1
        modData.strGravlensSecondaryparams(4) = "gridflag"
        modData.strGravlensSecondaryparamvalues(4) = "0"
        modData.intNGravlensgalaxies = 1
        modData.intNGravlensmodels = 1

        ' A single alpha lens in model 1 of galaxy 1. Column 1 is 1, columns 2 and 3 hold 0.00,
        ' columns 4 to 9 hold 0, and column 10 holds 1. The lensmodel-to-Lenstool routine reads
        ' columns 2 to 5 as x_centre, y_centre, ellipticite and angle_pos.
        modData.strGravlensLensparams(1, 1, 0) = "alpha"
        modData.strGravlensLensparams(1, 1, 1) = "1"
        modData.strGravlensLensparams(1, 1, 2) = "0.00"
        modData.strGravlensLensparams(1, 1, 3) = "0.00"
        modData.strGravlensLensparams(1, 1, 4) = "0"
        modData.strGravlensLensparams(1, 1, 5) = "0"
        modData.strGravlensLensparams(1, 1, 6) = "0"
        modData.strGravlensLensparams(1, 1, 7) = "0"
        modData.strGravlensLensparams(1, 1, 8) = "0"
        modData.strGravlensLensparams(1, 1, 9) = "0"
        modData.strGravlensLensparams(1, 1, 10) = "1"
        ' All ten optimisation flags of the lens are zero.
        For jj = 1 To 10
            modData.strGravlensLensopt(1, 1, jj) = 0
        Next jj

        ' Two commands in slots 1 and 2. Their parameter strings contain only spaces.
        modData.intGravlensNCommands = 2
        modData.strGravlensCommand(1) = "calcRein"
        modData.strGravlensCommandParams(1) = "  "
        modData.strGravlensCommand(2) = "optimize"
        modData.strGravlensCommandParams(2) = "   "


        If modData.Verbose = True Then
            MessageBox.Show("Pixelens Model translated to Lensmodel")
        End If

    End Sub

    ''' <summary>
    ''' Builds a Lenstool model from a Pixelens one in three phases. First it resets the parameter
    ''' and image tables to "*". Next it fills the image rows for the model type and writes the
    ''' catalogue through LenstoolcatWrite. Last it fills the fixed parameter sections with
    ''' defaults, plus the lens and source redshifts.
    ''' </summary>
    Public Sub TransPixelenstoLenstool()

        modData.FullModelname = "Lenstool" & modData.ModelName
        modData.Outputfile = modData.Filepath & "\" & modData.FullModelname & ".par"

        Dim i, j, k As Integer
        ' Sets value column 1 of entries 1 to 20 to "*" in each section from 1 to
        ' intLenstoolNPrimary. Key column 0 and header entry 0 are left for the code below.
        For i = 1 To modData.intLenstoolNPrimary
            For j = 1 To 20
                modData.strLenstoolParams(i, j, 1) = "*"
            Next j
        Next i
        'Loop over all Images and set all values to *

        For i = 1 To 20
            ' Each of the 20 sources gets 20 image rows with all 8 columns set to "*", clearing
            ' the whole 20 by 20 table. The counts are set again below for the sources actually
            ' used.
            modData.intLenstoolNImages(i) = 20
            For j = 1 To modData.intLenstoolNImages(i)
                For k = 1 To 8
                    modData.strlenstoolImageparams(i, j, k) = "*"
                Next k
            Next j
        Next i
        ' Header entry 0 of every section from 3 upward gets the text alan. Sections 3, 4, 6, 7,
        ' 9, 11, 13 and 14 overwrite it below with a single space, so only the other sections keep
        ' it.
        For i = 3 To modData.intLenstoolNPrimary
            modData.strLenstoolParams(i, 0, 1) = "alan"
        Next i

        'French Guiana section Re-written 26may2012
        If modData.strPixelensModeltype = "double" Then
            ' Double: labels A1 and A2 in column 1, x and y in columns 2 and 3, and columns 4 to 8
            ' set to 0.00.
            modData.intLenstoolNSources = 1
            modData.intLenstoolNImages(1) = 2
            For k = 4 To 8
                modData.strlenstoolImageparams(1, 1, k) = "0.00"
                modData.strlenstoolImageparams(1, 2, k) = "0.00"
            Next k

            modData.strlenstoolImageparams(1, 1, 1) = "A1"
            modData.strlenstoolImageparams(1, 2, 1) = "A2"

            modData.strlenstoolImageparams(1, 1, 2) = modData.strPixelensX1
            modData.strlenstoolImageparams(1, 1, 3) = modData.strPixelensY1
            modData.strlenstoolImageparams(1, 2, 2) = modData.strPixelensX2
            modData.strlenstoolImageparams(1, 2, 3) = modData.strPixelensY2
            ' These must follow the loop that zeroes columns 4 to 8, because that loop also covers
            ' column 7 and would reset the redshift to 0.00.
            modData.strlenstoolImageparams(1, 1, 7) = modData.zsource
            modData.strlenstoolImageparams(1, 2, 7) = modData.zsource
        ElseIf modData.strPixelensModeltype = "quad" Then
            ' Quad: four rows labelled A1 to A4, with the same columns and the same order of steps
            ' as the double case.
            modData.intLenstoolNSources = 1
            modData.intLenstoolNImages(1) = 4
            For k = 4 To 8
                modData.strlenstoolImageparams(1, 1, k) = "0.00"
                modData.strlenstoolImageparams(1, 2, k) = "0.00"
                modData.strlenstoolImageparams(1, 3, k) = "0.00"
                modData.strlenstoolImageparams(1, 4, k) = "0.00"
            Next k

            modData.strlenstoolImageparams(1, 1, 1) = "A1"
            modData.strlenstoolImageparams(1, 2, 1) = "A2"
            modData.strlenstoolImageparams(1, 3, 1) = "A3"
            modData.strlenstoolImageparams(1, 4, 1) = "A4"

            modData.strlenstoolImageparams(1, 1, 2) = modData.strPixelensX1
            modData.strlenstoolImageparams(1, 1, 3) = modData.strPixelensY1
            modData.strlenstoolImageparams(1, 2, 2) = modData.strPixelensX2
            modData.strlenstoolImageparams(1, 2, 3) = modData.strPixelensY2
            modData.strlenstoolImageparams(1, 3, 2) = modData.strPixelensX3
            modData.strlenstoolImageparams(1, 3, 3) = modData.strPixelensY3
            modData.strlenstoolImageparams(1, 4, 2) = modData.strPixelensX4
            modData.strlenstoolImageparams(1, 4, 3) = modData.strPixelensY4
            modData.strlenstoolImageparams(1, 1, 7) = modData.zsource
            modData.strlenstoolImageparams(1, 2, 7) = modData.zsource
            modData.strlenstoolImageparams(1, 3, 7) = modData.zsource
            modData.strlenstoolImageparams(1, 4, 7) = modData.zsource
        ElseIf modData.strPixelensModeltype = "multi" Then
            ' Multi: counts are parsed from each source's header text with Convert.ToInt16. A
            ' count of 0 leaves that source with no rows, because the inner loop does not run.
            modData.intLenstoolNSources = modData.intNSource
            For i = 1 To modData.intLenstoolNSources
                modData.intLenstoolNImages(i) = Convert.ToInt16(modData.strSource(i, 0, 1))
            Next

            For i = 1 To modData.intLenstoolNSources
                For j = 1 To modData.intLenstoolNImages(i)
                    For k = 4 To 8
                        modData.strlenstoolImageparams(i, j, k) = "0.00"
                    Next k

                    ' Every image row takes its source's redshift from header column 0. Images of
                    ' one source therefore share a redshift, while different sources can differ.
                    modData.strlenstoolImageparams(i, j, 2) = modData.strSource(i, j, 1)
                    modData.strlenstoolImageparams(i, j, 3) = modData.strSource(i, j, 2)
                    modData.strlenstoolImageparams(i, j, 7) = modData.strSource(i, 0, 0)
                Next j

            Next i
        Else
            MessageBox.Show("Unknown Model Type in Pixelens File")
            modData.TransError = True
            Exit Sub
        End If

        ' The catalogue is written after the image rows are complete and before the parameter
        ' sections are filled. An unknown type returns earlier, so no catalogue is written in that
        ' case.
        LenstoolcatWrite()


        ' Section 1: the image entry names the catalogue FullModelname.cat, the same name multfile
        ' gives in section 13. Each section's list ends at a "*" key, which is where the
        ' Lenstool-reading routines stop scanning.
        modData.strLenstoolParams(1, 1, 0) = "image"
        modData.strLenstoolParams(1, 1, 1) = "1"
        modData.strLenstoolParams(1, 1, 2) = modData.FullModelname & ".cat"
        modData.strLenstoolParams(1, 2, 0) = "grille"
        modData.strLenstoolParams(1, 2, 1) = "1"
        modData.strLenstoolParams(1, 2, 2) = "100"
        'Override values of Z source with those in the image data
        If modData.strPixelensModeltype = "multi" Then
            ' For multi input, the grid redshift comes from source 1, image 1, column 7, which the
            ' loop above set from strSource(1, 0, 0). If source 1 has no images, that slot keeps
            ' the "*" from the reset. Other types use zsource.
            modData.strLenstoolParams(1, 2, 3) = modData.strlenstoolImageparams(1, 1, 7)
        Else

            modData.strLenstoolParams(1, 2, 3) = modData.zsource
        End If
        modData.strLenstoolParams(1, 3, 0) = "reference"
        modData.strLenstoolParams(1, 3, 1) = "0"
        modData.strLenstoolParams(1, 3, 2) = "0.00"
        modData.strLenstoolParams(1, 3, 3) = "0.00"
        modData.strLenstoolParams(1, 4, 0) = "source"
        modData.strLenstoolParams(1, 4, 1) = "0"
        modData.strLenstoolParams(1, 5, 0) = "inverse"
        modData.strLenstoolParams(1, 5, 1) = "3"
        modData.strLenstoolParams(1, 6, 0) = "*"
        ' Section 2: nlentille is 1, the same as the intLenstoolPotential value set for the single
        ' potential in section 3.
        modData.strLenstoolParams(2, 1, 0) = "nombre"
        modData.strLenstoolParams(2, 1, 1) = "100"
        modData.strLenstoolParams(2, 2, 0) = "polaire"
        modData.strLenstoolParams(2, 2, 1) = "0"
        modData.strLenstoolParams(2, 3, 0) = "nlentille"
        modData.strLenstoolParams(2, 3, 1) = "1"
        modData.strLenstoolParams(2, 4, 0) = "nlens_opt"
        modData.strLenstoolParams(2, 4, 1) = "2"
        modData.strLenstoolParams(2, 5, 0) = "*"

        ' Section 13 points multfile at the same catalogue, prefixed by 1 and two spaces.
        modData.strLenstoolParams(13, 0, 1) = " "
        modData.strLenstoolParams(13, 1, 0) = "multfile"
        modData.strLenstoolParams(13, 1, 1) = "1  " & modData.FullModelname & ".cat"
        modData.strLenstoolParams(13, 2, 0) = "mult_wcs"
        modData.strLenstoolParams(13, 2, 1) = "1"
        modData.strLenstoolParams(13, 3, 0) = "sigposArcsec"
        modData.strLenstoolParams(13, 3, 1) = "0.010"
        modData.strLenstoolParams(13, 4, 0) = "forme"
        modData.strLenstoolParams(13, 4, 1) = "0"
        modData.strLenstoolParams(13, 5, 0) = "*"

        modData.strLenstoolParams(14, 0, 1) = " "
        ' z_source follows the same multi-case rule as the grid redshift in section 1.
        modData.strLenstoolParams(14, 1, 0) = "z_source"
        'Override values of Z source with those in the image data
        If modData.strPixelensModeltype = "multi" Then
            modData.strLenstoolParams(14, 1, 1) = modData.strlenstoolImageparams(1, 1, 7)
        Else
            modData.strLenstoolParams(14, 1, 1) = modData.zsource
        End If
        modData.strLenstoolParams(14, 2, 0) = "*"


        ' Section 9 applies the same single-space rule and the 0.26 and 0.74 defaults as the other
        ' Pixelens paths. H0 is written as 70.000, a hundred times the 0.7000 hubble value the
        ' Glafic path uses.
        modData.strLenstoolParams(9, 0, 1) = " "
        modData.strLenstoolParams(9, 1, 0) = "omegaM"
        If modData.strPixelensSecparamvalues(9) <> " " Then
            modData.strLenstoolParams(9, 1, 1) = modData.strPixelensSecparamvalues(9)
        Else
            modData.strLenstoolParams(9, 1, 1) = "0.26"
        End If
        modData.strLenstoolParams(9, 2, 0) = "omegaX"
        If modData.strPixelensSecparamvalues(10) <> " " Then
            modData.strLenstoolParams(9, 2, 1) = modData.strPixelensSecparamvalues(10)
        Else
            modData.strLenstoolParams(9, 2, 1) = "0.74"
        End If
        modData.strLenstoolParams(9, 3, 0) = "H0"
        modData.strLenstoolParams(9, 3, 1) = "70.000"
        modData.strLenstoolParams(9, 4, 0) = "wX"
        modData.strLenstoolParams(9, 4, 1) = "-1.00"
        modData.strLenstoolParams(9, 5, 0) = "omegaK"
        modData.strLenstoolParams(9, 5, 1) = "0.0"
        modData.strLenstoolParams(9, 6, 0) = "wa"
        modData.strLenstoolParams(9, 6, 1) = "0.0"
        modData.strLenstoolParams(9, 7, 0) = "*"
        ' Section 3 holds the one potential: profil 1, the lens redshift from zlens, centre and
        ' shape at 0.00, and v_disp 300.0. The Lenstool-to-Glafic and Lenstool-to-lensmodel
        ' routines read this section back by key.
        modData.intLenstoolPotential = 1
        modData.strLenstoolParams(3, 0, 1) = " "
        modData.strLenstoolParams(3, 1, 0) = "profil"
        modData.strLenstoolParams(3, 1, 1) = "1"
        modData.strLenstoolParams(3, 2, 0) = "z_lens"
        modData.strLenstoolParams(3, 2, 1) = modData.zlens
        modData.strLenstoolParams(3, 3, 0) = "x_centre"
        modData.strLenstoolParams(3, 3, 1) = "0.00"
        modData.strLenstoolParams(3, 4, 0) = "y_centre"
        modData.strLenstoolParams(3, 4, 1) = "0.00"
        modData.strLenstoolParams(3, 5, 0) = "ellipticite"
        modData.strLenstoolParams(3, 5, 1) = "0.00"
        modData.strLenstoolParams(3, 6, 0) = "angle_pos"
        modData.strLenstoolParams(3, 6, 1) = "0.00"
        modData.strLenstoolParams(3, 7, 0) = "v_disp"
        modData.strLenstoolParams(3, 7, 1) = "300.0"
        modData.strLenstoolParams(3, 8, 0) = "*"
        ' Section 4: for x_centre, y_centre and v_disp, column 1 is 0 and column 2 packs three
        ' space-separated numbers into one string.
        modData.intLenstoolLimit = 1
        modData.strLenstoolParams(4, 0, 1) = " "
        modData.strLenstoolParams(4, 1, 0) = "x_centre"
        modData.strLenstoolParams(4, 1, 1) = "0"
        modData.strLenstoolParams(4, 1, 2) = "-2.0  2.0  0.1"
        modData.strLenstoolParams(4, 2, 0) = "y_centre"
        modData.strLenstoolParams(4, 2, 1) = "0"
        modData.strLenstoolParams(4, 2, 2) = "-2.0  2.0  0.1"
        modData.strLenstoolParams(4, 3, 0) = "v_disp"
        modData.strLenstoolParams(4, 3, 1) = "0"
        modData.strLenstoolParams(4, 3, 2) = "50.0  1000.0  1.00"
        modData.strLenstoolParams(4, 4, 0) = "*"

        ' Section 11 sets a fixed field from -50.0 to 50.0 on both axes, 100 units wide.
        modData.strLenstoolParams(11, 0, 1) = " "
        modData.strLenstoolParams(11, 1, 0) = "xmax"
        modData.strLenstoolParams(11, 1, 1) = "50.0"
        modData.strLenstoolParams(11, 2, 0) = "xmin"
        modData.strLenstoolParams(11, 2, 1) = "-50.0"
        modData.strLenstoolParams(11, 3, 0) = "ymax"
        modData.strLenstoolParams(11, 3, 1) = "50.0"
        modData.strLenstoolParams(11, 4, 0) = "ymin"
        modData.strLenstoolParams(11, 4, 1) = "-50.0"
        modData.strLenstoolParams(11, 5, 0) = "*"

        ' Section 6: the nplan entry carries both the value 1 and, in column 2, the shared
        ' zsource.
        modData.strLenstoolParams(6, 0, 1) = " "
        modData.strLenstoolParams(6, 1, 0) = "nplan"
        modData.strLenstoolParams(6, 1, 1) = "1"
        modData.strLenstoolParams(6, 1, 2) = modData.zsource
        modData.strLenstoolParams(6, 2, 0) = "dmax"
        modData.strLenstoolParams(6, 2, 1) = "0.0"
        modData.strLenstoolParams(6, 3, 0) = "algorithm"
        modData.strLenstoolParams(6, 3, 1) = "MARCHINGSQUARES"
        modData.strLenstoolParams(6, 4, 0) = "limitHigh"
        modData.strLenstoolParams(6, 4, 1) = "0.05"
        modData.strLenstoolParams(6, 5, 0) = "limitLow"
        modData.strLenstoolParams(6, 5, 1) = "0.01"
        modData.strLenstoolParams(6, 6, 0) = "*"

        ' Section 7 is fixed text and takes no model data.
        modData.strLenstoolParams(7, 0, 1) = " "
        modData.strLenstoolParams(7, 1, 0) = "iso"
        modData.strLenstoolParams(7, 1, 1) = "0 0 1.000 0.000 0.000"
        modData.strLenstoolParams(7, 2, 0) = "name"
        modData.strLenstoolParams(7, 2, 1) = "best"
        modData.strLenstoolParams(7, 3, 0) = "profil"
        modData.strLenstoolParams(7, 3, 1) = "0 10"
        modData.strLenstoolParams(7, 4, 0) = "contour"
        modData.strLenstoolParams(7, 4, 1) = "0 10"
        modData.strLenstoolParams(7, 5, 0) = "large_dist"
        modData.strLenstoolParams(7, 5, 1) = "0.300"
        modData.strLenstoolParams(7, 6, 0) = "*"

        If modData.Verbose = True Then
            MessageBox.Show("Pixelens Model translated to Lenstool")
        End If
    End Sub
    ''' <summary>
    ''' Builds the Pixelens multi layout from Glafic obs data. Each Glafic point source becomes one
    ''' Pixelens source, whatever its image count, so the model type is always multi. No lens
    ''' parameters are carried over.
    ''' </summary>
    Public Sub TransGlafictoPixelens()
        'French Guiana section Re-written 26may2012
        Dim i, j As Integer
        'Start Translating

        'No Galaxy Information is contained in the Glafic file
        modData.Outputfile = modData.Filepath & "\" & modData.ModelName & ".pixelens"
        ' The type is forced to multi, so the strSource arrays describe the images rather than the
        ' fixed X1 to Y4 scalars.
        modData.strPixelensModeltype = "multi"
        modData.strPixelensPrimparams(0) = "object"
        modData.strPixelensPrimparamvalues(0) = modData.ModelName
        modData.strPixelensPrimparams(1) = "pixrad"
        modData.strPixelensPrimparamvalues(1) = "12"
        modData.strPixelensPrimparams(2) = "zlens"
        modData.strPixelensPrimparamvalues(2) = modData.zlens
        ' Key 9 is cosm. Values 9 and 10 carry omega and lambda, and the Pixelens-reading routines
        ' read cosmology back from these two indexes.
        modData.strPixelensSecparams(9) = "cosm"
        modData.strPixelensSecparamvalues(9) = modData.omega
        modData.strPixelensSecparamvalues(10) = modData.lambda
        ' Keys 1 to 8 are set to a single space, the same marker those routines treat as missing
        ' for values 9 and 10.
        For j = 1 To 8
            modData.strPixelensSecparams(j) = " "
        Next j

        ' Header row 0 for each source holds the redshift from point parameter 1 and the image
        ' count turned back into text, so the Pixelens-reading routines can parse it again with
        ' Convert.ToInt16.
        modData.intNSource = modData.intGlaficNPoint
        For i = 1 To modData.intNSource
            modData.strSource(i, 0, 0) = modData.strGlaficPointparams(i, 1)
            modData.strSource(i, 0, 1) = Convert.ToString(modData.intGlaficobsfile(i))
            For j = 1 To modData.intGlaficobsfile(i)
                modData.strSource(i, j, 1) = modData.strGlaficobsfile(i, j, 1)
                modData.strSource(i, j, 2) = modData.strGlaficobsfile(i, j, 2)
                ' Column 3 of every image row is set to 1.
                modData.strSource(i, j, 3) = "1"
            Next j
        Next i

        If modData.Verbose = True Then
            MessageBox.Show("Glafic Model translated to Pixelens")
        End If

    End Sub


    ''' <summary>
    ''' Builds lensmodel input from Glafic data. Cosmology comes from the Glafic primary values by
    ''' index, and the lens is a default alpha entry. The galaxy row, the source rows and the
    ''' omitcore and data entries are filled only when Glaficobsfile is True. For a Glafic parameter
    ''' file, only the cosmology, lens and commands are set.
    ''' </summary>
    Public Sub TransGlafictoGravlens()

        Dim i As Integer
        Dim j As Integer
        Dim jj As Integer
        Dim k As Integer

        modData.FullModelname = "lensmodel" & modData.ModelName
        modData.Outputfile = modData.Filepath & "\" & modData.FullModelname & ".input"

        Dim Datafilename As String
        Dim GravlensDatafilename As String
        ' Datafilename already ends in .dat and starts with lensmodeldata here. For ModelName X,
        ' the file is lensmodeldataX.dat while the main input is lensmodelX.input.
        Datafilename = "lensmodeldata" & modData.ModelName & ".dat"
        GravlensDatafilename = modData.Filepath & "\" & Datafilename
        modData.GravLensDatafilenum = FreeFile()
        FileOpen(modData.GravLensDatafilenum, GravlensDatafilename, OpenMode.Output)

        'Determine GravlensSecondaryparams
        For jj = 1 To 10
            ' Entries 1 to 10 are blanked, so names from an earlier translation do not stay in
            ' those slots. Entry 0 is overwritten just below.
            modData.strGravlensSecondaryparams(jj) = ""
            modData.strGravlensSecondaryparamvalues(jj) = ""
        Next jj

        modData.strGravlensPrimparams(0) = "omega"
        ' Glafic value indexes map as 0 omega, 1 lambda, 2 hubble and 3 zl. The Glafic weos at
        ' index 4 is not used here.
        modData.strGravlensPrimparamvalues(0) = modData.strGlaficPrimparamvalues(0)
        modData.strGravlensPrimparams(1) = "lambda"
        modData.strGravlensPrimparamvalues(1) = modData.strGlaficPrimparamvalues(1)
        modData.strGravlensPrimparams(2) = "hval"
        modData.strGravlensPrimparamvalues(2) = modData.strGlaficPrimparamvalues(2)
        modData.strGravlensPrimparams(3) = "hvale"
        modData.strGravlensPrimparamvalues(3) = "1.0e4"
        modData.strGravlensPrimparams(4) = "zlens"
        modData.strGravlensPrimparamvalues(4) = modData.strGlaficPrimparamvalues(3)
        modData.strGravlensPrimparams(5) = "zsrc"
        ' zsrc starts as zsource. When obs data is present, it is replaced inside the source loop
        ' below.
        modData.strGravlensPrimparamvalues(5) = modData.zsource
        ' The count restarts at the three fixed entries 0 to 2, whatever an earlier translation left.
        modData.intGravlensNSecondary = 1
        modData.strGravlensSecondaryparams(0) = "chimode"
        modData.strGravlensSecondaryparamvalues(0) = "0"
        modData.intGravlensNSecondary += 1
        modData.strGravlensSecondaryparams(1) = "checkparity"
        modData.strGravlensSecondaryparamvalues(1) = "0"
        modData.intGravlensNSecondary += 1
        modData.strGravlensSecondaryparams(2) = "gridflag"
        modData.strGravlensSecondaryparamvalues(2) = "0"
        modData.intNGravlensgalaxies = 1
        modData.intNGravlensmodels = 1

        ' The same default alpha lens as the Pixelens path. The Glafic lens centre goes to the
        ' galaxy row instead of these columns.
        modData.strGravlensLensparams(1, 1, 0) = "alpha"
        modData.strGravlensLensparams(1, 1, 1) = "1"
        modData.strGravlensLensparams(1, 1, 2) = "0.00"
        modData.strGravlensLensparams(1, 1, 3) = "0.00"
        modData.strGravlensLensparams(1, 1, 4) = "0"
        modData.strGravlensLensparams(1, 1, 5) = "0"
        modData.strGravlensLensparams(1, 1, 6) = "0"
        modData.strGravlensLensparams(1, 1, 7) = "0"
        modData.strGravlensLensparams(1, 1, 8) = "0"
        modData.strGravlensLensparams(1, 1, 9) = "0"
        modData.strGravlensLensparams(1, 1, 10) = "1"
        For jj = 1 To 10
            modData.strGravlensLensopt(1, 1, jj) = 0
        Next jj

        modData.intGravlensNCommands = 2
        modData.strGravlensCommand(1) = "calcRein"
        modData.strGravlensCommandParams(1) = "  "
        modData.strGravlensCommand(2) = "optimize"
        modData.strGravlensCommandParams(2) = "   "

        'French Guiana section Re-written 26may2012

        If Glaficobsfile = False Then
        Else
            ' Marks that a data file goes with the model. intGravlensNSecondary is 3 on entry, so
            ' omitcore lands at index 3 and data at index 4, leaving the count at 5.
            Gravlensdatafile = True
            strGravlensSecondaryparams(intGravlensNSecondary) = "omitcore"
            strGravlensSecondaryparamvalues(intGravlensNSecondary) = "0.05"
            intGravlensNSecondary += 1
            strGravlensSecondaryparams(intGravlensNSecondary) = "data"
            strGravlensSecondaryparamvalues(intGravlensNSecondary) = Datafilename
            intGravlensNSecondary += 1
            'Set values for GravlensGals
            GravlensNGalaxies = 1
            ' The galaxy row takes the Glafic lens centre from lens columns 2 and 3. Column 3 of
            ' the row is 0.003, and the other columns follow the 0.0 and 10000 pattern of the
            ' other paths.
            strGravlensGals(1, 1) = strGlaficLensparams(1, 2)
            strGravlensGals(1, 2) = strGlaficLensparams(1, 3)
            strGravlensGals(1, 3) = "0.003"
            strGravlensGals(1, 4) = "0.0"
            strGravlensGals(1, 5) = "10000"
            strGravlensGals(1, 6) = "0.0"
            strGravlensGals(1, 7) = "10000"
            strGravlensGals(1, 8) = "0.0"
            strGravlensGals(1, 9) = "10000"

            GravlensNSources = intGlaficNPoint
            For i = 1 To GravlensNSources
                ' Image counts are copied as integers, with none of the text parsing used in the
                ' Pixelens paths.
                GravlensImages(i) = intGlaficobsfile(i)
                ' Assigned once per source, so zsrc ends as the last source's redshift. With point
                ' redshifts 1.5 and then 2.0, zsrc ends at 2.0.
                strGravlensPrimparamvalues(5) = strGlaficPointparams(i, 1)
                For j = 1 To GravlensImages(i)
                    ' Columns 1 to 7 are copied as they stand: x and y from columns 1 and 2, plus
                    ' the values in columns 3 to 7. Glafic column 8 is not copied.
                    For k = 1 To 7
                        strGravlensSources(i, j, k) = strGlaficobsfile(i, j, k)
                    Next k
                Next j
            Next i
        End If


        If Verbose = True Then
            MessageBox.Show("Glafic Model translated to lensmodel")
        End If

    End Sub

    ''' <summary>
    ''' Builds Lenstool parameters from Glafic data after the same reset of the parameter and image
    ''' tables as the Pixelens path. Image rows and the catalogue come from the obs arrays only when
    ''' Glaficobsfile is True. The potential section takes its centre, shape and v_disp from Glafic
    ''' lens 1. Cosmology comes from the shared omega, lambda and h0 scalars.
    ''' </summary>
    Public Sub TransGlafictoLenstool()
        'French Guiana section
        Dim i, j, k As Integer
        modData.FullModelname = "Lenstool" & modData.ModelName
        modData.Outputfile = modData.Filepath & "\" & modData.FullModelname & ".par"

        For i = 1 To modData.intLenstoolNPrimary
            For j = 1 To 20
                modData.strLenstoolParams(i, j, 1) = "*"
            Next j
        Next i

        'Loop over all Images and set all values to *

        For i = 1 To 20
            modData.intLenstoolNImages(i) = 20
            For j = 1 To modData.intLenstoolNImages(i)
                For k = 1 To 8
                    modData.strlenstoolImageparams(i, j, k) = "*"
                Next k
            Next j
        Next i
        For i = 3 To modData.intLenstoolNPrimary
            modData.strLenstoolParams(i, 0, 1) = "alan"
        Next i

        ' For a Glafic parameter file, no image rows are set, the image table keeps the "*" values
        ' from the reset, and no catalogue is written.
        If modData.Glaficobsfile = False Then  ' Its a glafic parameter file, not an obs file

        Else
            'French Guiana section
            modData.intLenstoolNSources = modData.intGlaficNPoint
            For i = 1 To modData.intLenstoolNSources
                ' Counts replace the 20 set by the reset only for sources 1 to intGlaficNPoint.
                ' Later sources keep 20 rows of "*".
                modData.intLenstoolNImages(i) = modData.intGlaficobsfile(i)
            Next i

            For i = 1 To modData.intLenstoolNSources
                For j = 1 To modData.intLenstoolNImages(i)
                    For k = 4 To 8
                        modData.strlenstoolImageparams(i, j, k) = "0.00"
                    Next k
                    ' x and y go to columns 2 and 3 and the point redshift to column 7. All three
                    ' follow the loop that zeroes columns 4 to 8, so the redshift is not reset.
                    modData.strlenstoolImageparams(i, j, 2) = modData.strGlaficobsfile(i, j, 1)
                    modData.strlenstoolImageparams(i, j, 3) = modData.strGlaficobsfile(i, j, 2)
                    modData.strlenstoolImageparams(i, j, 7) = modData.strGlaficPointparams(i, 1)
                Next j
            Next i

            ' Called only in this branch, once every source's rows are filled.
            LenstoolcatWrite()
        End If

        modData.strLenstoolParams(1, 1, 0) = "image"
        modData.strLenstoolParams(1, 1, 1) = "1"
        modData.strLenstoolParams(1, 1, 2) = modData.FullModelname & ".cat"
        modData.strLenstoolParams(1, 2, 0) = "grille"
        modData.strLenstoolParams(1, 2, 1) = "1"
        modData.strLenstoolParams(1, 2, 2) = "100"
        ' The grid redshift comes from point source 1, whichever branch ran above.
        modData.strLenstoolParams(1, 2, 3) = modData.strGlaficPointparams(1, 1)
        modData.strLenstoolParams(1, 3, 0) = "reference"
        modData.strLenstoolParams(1, 3, 1) = "0"
        modData.strLenstoolParams(1, 3, 2) = "0.00"
        modData.strLenstoolParams(1, 3, 3) = "0.00"
        modData.strLenstoolParams(1, 4, 0) = "source"
        modData.strLenstoolParams(1, 4, 1) = "0"
        modData.strLenstoolParams(1, 5, 0) = "inverse"
        modData.strLenstoolParams(1, 5, 1) = "3"
        modData.strLenstoolParams(1, 6, 0) = "*"
        modData.strLenstoolParams(2, 1, 0) = "nombre"
        modData.strLenstoolParams(2, 1, 1) = "100"
        modData.strLenstoolParams(2, 2, 0) = "polaire"
        modData.strLenstoolParams(2, 2, 1) = "0"
        modData.strLenstoolParams(2, 3, 0) = "nlentille"
        modData.strLenstoolParams(2, 3, 1) = "1"
        modData.strLenstoolParams(2, 4, 0) = "nlens_opt"
        modData.strLenstoolParams(2, 4, 1) = "2"
        modData.strLenstoolParams(2, 5, 0) = "*"
        modData.intLenstoolPotential = 1
        modData.strLenstoolParams(3, 0, 1) = " "
        modData.strLenstoolParams(3, 1, 0) = "profil"
        modData.strLenstoolParams(3, 1, 1) = "1"
        modData.strLenstoolParams(3, 2, 0) = "z_lens"
        modData.strLenstoolParams(3, 2, 1) = modData.zlens
        modData.strLenstoolParams(3, 3, 0) = "x_centre"
        ' Glafic lens columns map as 1 v_disp, 2 x_centre, 3 y_centre, 4 ellipticite and 5
        ' angle_pos. This is the same mapping the Lenstool-to-Glafic scan uses in reverse.
        modData.strLenstoolParams(3, 3, 1) = modData.strGlaficLensparams(1, 2)
        modData.strLenstoolParams(3, 4, 0) = "y_centre"
        modData.strLenstoolParams(3, 4, 1) = modData.strGlaficLensparams(1, 3)
        modData.strLenstoolParams(3, 5, 0) = "ellipticite"
        modData.strLenstoolParams(3, 5, 1) = modData.strGlaficLensparams(1, 4)
        modData.strLenstoolParams(3, 6, 0) = "angle_pos"
        modData.strLenstoolParams(3, 6, 1) = modData.strGlaficLensparams(1, 5)
        modData.strLenstoolParams(3, 7, 0) = "v_disp"
        modData.strLenstoolParams(3, 7, 1) = modData.strGlaficLensparams(1, 1)
        modData.strLenstoolParams(3, 8, 0) = "*"
        modData.intLenstoolLimit = 1
        modData.strLenstoolParams(4, 0, 1) = " "
        modData.strLenstoolParams(4, 1, 0) = "x_centre"
        modData.strLenstoolParams(4, 1, 1) = "0"
        modData.strLenstoolParams(4, 1, 2) = "-2.0  2.0  0.1"
        modData.strLenstoolParams(4, 2, 0) = "y_centre"
        modData.strLenstoolParams(4, 2, 1) = "0"
        modData.strLenstoolParams(4, 2, 2) = "-2.0  2.0  0.1"
        modData.strLenstoolParams(4, 3, 0) = "v_disp"
        modData.strLenstoolParams(4, 3, 1) = "0"
        modData.strLenstoolParams(4, 3, 2) = "50.0  1000.0  1.00"
        modData.strLenstoolParams(4, 4, 0) = "*"
        modData.strLenstoolParams(9, 0, 1) = " "
        modData.strLenstoolParams(9, 1, 0) = "omegaM"
        modData.strLenstoolParams(9, 1, 1) = modData.omega
        modData.strLenstoolParams(9, 2, 0) = "omegaX"
        modData.strLenstoolParams(9, 2, 1) = modData.lambda
        ' wX takes the Glafic weos value at index 4.
        modData.strLenstoolParams(9, 3, 0) = "wX"
        modData.strLenstoolParams(9, 3, 1) = modData.strGlaficPrimparamvalues(4)
        ' H0 is 100 times h0: an h0 of 0.7 gives 70 as a Single, which Convert.ToString turns into
        ' text. Convert.ToSingle throws if h0 holds text that is not a number.
        Dim h0fraction As Single
        h0fraction = 100.0 * Convert.ToSingle(modData.h0)
        modData.strLenstoolParams(9, 4, 0) = "H0"
        modData.strLenstoolParams(9, 4, 1) = Convert.ToString(h0fraction)
        modData.strLenstoolParams(9, 5, 0) = "omegaK"
        modData.strLenstoolParams(9, 5, 1) = "0.0"
        modData.strLenstoolParams(9, 6, 0) = "wa"
        modData.strLenstoolParams(9, 6, 1) = "0.0"
        modData.strLenstoolParams(9, 7, 0) = "*"

        modData.strLenstoolParams(11, 0, 1) = " "
        modData.strLenstoolParams(11, 1, 0) = "xmax"
        modData.strLenstoolParams(11, 1, 1) = "50.0"
        modData.strLenstoolParams(11, 2, 0) = "xmin"
        modData.strLenstoolParams(11, 2, 1) = "-50.0"
        modData.strLenstoolParams(11, 3, 0) = "ymax"
        modData.strLenstoolParams(11, 3, 1) = "50.0"
        modData.strLenstoolParams(11, 4, 0) = "ymin"
        modData.strLenstoolParams(11, 4, 1) = "-50.0"
        modData.strLenstoolParams(11, 5, 0) = "*"
        modData.strLenstoolParams(6, 0, 1) = " "
        modData.strLenstoolParams(6, 1, 0) = "nplan"
        modData.strLenstoolParams(6, 1, 1) = "1"
        ' nplan uses the shared zsource, while the grid and z_source entries use point source 1's
        ' redshift.
        modData.strLenstoolParams(6, 1, 2) = modData.zsource
        modData.strLenstoolParams(6, 2, 0) = "dmax"
        modData.strLenstoolParams(6, 2, 1) = "0.0"
        modData.strLenstoolParams(6, 3, 0) = "algorithm"
        modData.strLenstoolParams(6, 3, 1) = "MARCHINGSQUARES"
        modData.strLenstoolParams(6, 4, 0) = "limitHigh"
        modData.strLenstoolParams(6, 4, 1) = "0.05"
        modData.strLenstoolParams(6, 5, 0) = "limitLow"
        modData.strLenstoolParams(6, 5, 1) = "0.01"
        modData.strLenstoolParams(6, 6, 0) = "*"
        modData.strLenstoolParams(7, 0, 1) = " "
        modData.strLenstoolParams(7, 1, 0) = "iso"
        modData.strLenstoolParams(7, 1, 1) = "0 0 1.000 0.000 0.000"
        modData.strLenstoolParams(7, 2, 0) = "name"
        modData.strLenstoolParams(7, 2, 1) = "best"
        modData.strLenstoolParams(7, 3, 0) = "profil"
        modData.strLenstoolParams(7, 3, 1) = "0 10"
        modData.strLenstoolParams(7, 4, 0) = "contour"
        modData.strLenstoolParams(7, 4, 1) = "0 10"
        modData.strLenstoolParams(7, 5, 0) = "large_dist"
        modData.strLenstoolParams(7, 5, 1) = "0.300"
        modData.strLenstoolParams(7, 6, 0) = "*"
        modData.strLenstoolParams(13, 0, 1) = " "
        modData.strLenstoolParams(13, 1, 0) = "multfile"
        modData.strLenstoolParams(13, 1, 1) = "1  " & modData.FullModelname & ".cat"
        modData.strLenstoolParams(13, 2, 0) = "mult_wcs"
        modData.strLenstoolParams(13, 2, 1) = "1"
        modData.strLenstoolParams(13, 3, 0) = "sigposArcsec"
        modData.strLenstoolParams(13, 3, 1) = "0.010"
        modData.strLenstoolParams(13, 4, 0) = "forme"
        modData.strLenstoolParams(13, 4, 1) = "0"
        modData.strLenstoolParams(13, 5, 0) = "*"
        modData.strLenstoolParams(14, 0, 1) = " "
        modData.strLenstoolParams(14, 1, 0) = "z_source"
        ' Point source 1's redshift, as for the grid entry in section 1.
        modData.strLenstoolParams(14, 1, 1) = modData.strGlaficPointparams(1, 1)
        modData.strLenstoolParams(14, 2, 0) = "*"


        If Verbose = True Then
            MessageBox.Show("Glafic Model translated to Lenstool")
        End If

    End Sub

    ''' <summary>
    ''' Builds the Pixelens multi layout from the Lenstool image table, with one Pixelens source per
    ''' Lenstool source. Cosmology comes from the shared omega and lambda scalars. No lens
    ''' parameters are carried over.
    ''' </summary>
    Public Sub TransLenstooltoPixelens()
        'French Guiana section
        Dim i, j As Integer
        modData.Outputfile = modData.Filepath & "\" & modData.ModelName & ".pixelens"
        modData.strPixelensModeltype = "multi"
        modData.strPixelensPrimparams(0) = "object"
        modData.strPixelensPrimparamvalues(0) = modData.ModelName
        modData.strPixelensPrimparams(1) = "pixrad"
        modData.strPixelensPrimparamvalues(1) = "12"
        modData.strPixelensPrimparams(2) = "zlens"
        modData.strPixelensPrimparamvalues(2) = modData.zlens
        modData.strPixelensSecparams(9) = "cosm"
        modData.strPixelensSecparamvalues(9) = modData.omega
        modData.strPixelensSecparamvalues(10) = modData.lambda
        For j = 1 To 8
            modData.strPixelensSecparams(j) = " "
        Next j

        ' Each source's redshift comes from column 7 of its first image row. Positions come from
        ' columns 2 and 3 of each row.
        modData.intNSource = modData.intLenstoolNSources
        For i = 1 To modData.intNSource
            modData.strSource(i, 0, 0) = modData.strlenstoolImageparams(i, 1, 7)
            ' The image count is stored as text, for the Pixelens-reading routines to parse later
            ' with Convert.ToInt16.
            modData.strSource(i, 0, 1) = Convert.ToString(modData.intLenstoolNImages(i))
            For j = 1 To modData.intLenstoolNImages(i)
                modData.strSource(i, j, 1) = modData.strlenstoolImageparams(i, j, 2)
                modData.strSource(i, j, 2) = modData.strlenstoolImageparams(i, j, 3)
                modData.strSource(i, j, 3) = "1"
            Next j
        Next i

        If modData.Verbose = True Then
            MessageBox.Show("Lenstool Model translated to Pixelens")
        End If

    End Sub

    ''' <summary>
    ''' Builds Glafic input from Lenstool data. Cosmology comes from the shared scalars, point
    ''' sources and obs rows from the image table, and a single sie lens is read by key from
    ''' Lenstool section 3. The obs file is written before the secondary settings, lens and commands
    ''' are filled.
    ''' </summary>
    Public Sub TransLenstooltoGlafic()

        'French Guiana section
        Dim i, j, k As Integer
        modData.FullModelname = "Glafic" & modData.ModelName
        modData.Outputfile = modData.Filepath & "\" & modData.FullModelname & ".input"

        modData.strGlaficPrimparams(0) = "omega"
        modData.strGlaficPrimparamvalues(0) = modData.omega
        modData.strGlaficPrimparams(1) = "lambda"
        modData.strGlaficPrimparamvalues(1) = modData.lambda
        modData.strGlaficPrimparams(2) = "hubble"
        ' hubble takes h0 as it stands, with no scaling, whereas the Glafic-to-Lenstool path
        ' multiplies it by 100.
        modData.strGlaficPrimparamvalues(2) = modData.h0
        modData.strGlaficPrimparams(3) = "zl"
        modData.strGlaficPrimparamvalues(3) = modData.zlens
        modData.strGlaficPrimparams(4) = "weos"
        modData.strGlaficPrimparamvalues(4) = "-1.0"
        modData.strGlaficPrimparams(5) = "pix_ext"
        modData.strGlaficPrimparamvalues(5) = "0.1"
        modData.strGlaficPrimparams(6) = "pix_poi"
        modData.strGlaficPrimparams(7) = "xmin"
        modData.strGlaficPrimparams(8) = "ymin"
        modData.strGlaficPrimparams(9) = "xmax"
        modData.strGlaficPrimparams(10) = "ymax"
        modData.strGlaficPrimparams(11) = "maxlev"
        modData.strGlaficPrimparams(12) = "prefix"
        modData.strGlaficPrimparamvalues(6) = "1.0"
        ' This path uses a box from -60 to 60 on each axis, 120 units wide, where the Pixelens and
        ' lensmodel paths use -20 to 30.
        modData.strGlaficPrimparamvalues(7) = "-60.0"
        modData.strGlaficPrimparamvalues(8) = "-60.0"
        modData.strGlaficPrimparamvalues(9) = "60.0"
        modData.strGlaficPrimparamvalues(10) = "60.0"
        modData.strGlaficPrimparamvalues(11) = "5"
        modData.strGlaficPrimparamvalues(12) = modData.FullModelname

        'French Guiana section Re-written 26may2012
        modData.intGlaficNPoint = modData.intLenstoolNSources
        For i = 1 To modData.intGlaficNPoint
            ' Counts are copied directly, and rows 1 to this count are filled for each source
            ' below.
            modData.intGlaficobsfile(i) = modData.intLenstoolNImages(i)

            ' The redshift is taken from each source's first image.
            modData.strGlaficPointparams(i, 1) = modData.strlenstoolImageparams(i, 1, 7)
        Next i

        For i = 1 To modData.intGlaficNPoint

            ' The usual obs layout: columns 3 to 7 at 0.00 and column 8 at 0, then x and y from
            ' Lenstool columns 2 and 3.
            For j = 1 To modData.intGlaficobsfile(i)
                For k = 3 To 7
                    modData.strGlaficobsfile(i, j, k) = "0.00"
                Next k
                modData.strGlaficobsfile(i, j, 8) = "0"
                'French Guiana section


                modData.strGlaficobsfile(i, j, 1) = modData.strlenstoolImageparams(i, j, 2)
                modData.strGlaficobsfile(i, j, 2) = modData.strlenstoolImageparams(i, j, 3)
            Next j
        Next i
        ' All obs slots are filled before GlaficObsWrite runs.
        GlaficObsWrite()


        ' The same four secondary entries as the Pixelens-to-Glafic path, again ending with the
        ' count at 4.
        modData.intGlaficSecvalues = 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "chi2_splane"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "0"
        modData.intGlaficSecvalues = modData.intGlaficSecvalues + 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "chi2_checknimg"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "1"
        modData.intGlaficSecvalues = modData.intGlaficSecvalues + 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "chi2_restart"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "-1"
        modData.intGlaficSecvalues = modData.intGlaficSecvalues + 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "hvary"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "0"
        modData.intGlaficNlenses = 1
        modData.strGlaficLensparams(1, 0) = "sie"
        ' Columns 1 to 5 are preset to 0.00, so a key missing from section 3 still leaves a value.
        ' With no angle_pos entry, for example, column 5 stays at 0.00.
        For j = 1 To 5
            modData.strGlaficLensparams(1, j) = "0.00"
        Next j
        ' Section 3 is read by key, so the order of its entries does not matter. Keys other than
        ' the five below, such as profil and z_lens, are ignored. The scan stops at "*" or after
        ' twenty entries.
        For j = 1 To 20
            ' Each match assigns and the scan goes on, so a key that appears twice ends with its
            ' later value.
            If modData.strLenstoolParams(3, j, 0) = "*" Then
                Exit For
            ElseIf modData.strLenstoolParams(3, j, 0) = "v_disp" Then
                modData.strGlaficLensparams(1, 1) = modData.strLenstoolParams(3, j, 1)
            ElseIf modData.strLenstoolParams(3, j, 0) = "x_centre" Then
                modData.strGlaficLensparams(1, 2) = modData.strLenstoolParams(3, j, 1)
            ElseIf modData.strLenstoolParams(3, j, 0) = "y_centre" Then
                modData.strGlaficLensparams(1, 3) = modData.strLenstoolParams(3, j, 1)
            ElseIf modData.strLenstoolParams(3, j, 0) = "ellipticite" Then
                modData.strGlaficLensparams(1, 4) = modData.strLenstoolParams(3, j, 1)
            ElseIf modData.strLenstoolParams(3, j, 0) = "angle_pos" Then
                modData.strGlaficLensparams(1, 5) = modData.strLenstoolParams(3, j, 1)
            End If
        Next j
        ' Columns 6 and 7 are not read from section 3 and are set to 0.00.
        For j = 6 To 7
            modData.strGlaficLensparams(1, j) = "0.00"
        Next j
        For j = 1 To 5
            ' Replace shortens every run of spaces at once, and the loop repeats while any double
            ' space remains. Four spaces between two numbers become two after one pass and one
            ' after the next. A single leading or trailing space is kept, and the 0.00 presets
            ' pass through unchanged.
            Do While InStr(1, modData.strGlaficLensparams(1, j), "  ") > 0
                modData.strGlaficLensparams(1, j) = Replace(modData.strGlaficLensparams(1, j), "  ", " ")
            Loop
        Next j
        modData.intGlaficOptimizeflag = 1
        For j = 1 To 7
            modData.strGlaficLensopt(1, j) = 0
        Next j

        ' Point parameters 2 and 3 are set here, after GlaficObsWrite has run. Parameter 1 keeps
        ' the redshift set earlier in this routine.
        For i = 1 To modData.intGlaficNPoint
            For j = 1 To 3
                modData.strGlaficPointopt(i, j) = 0
            Next j
            modData.strGlaficPointparams(i, 2) = "0.00"
            modData.strGlaficPointparams(i, 3) = "0.00"
        Next i

        ' Prepare output parameterfile
        modData.intGlaficNCommands = 6
        modData.strGlaficCommands(1) = "readobs_point  " & modData.Glaficobsfilename
        modData.strGlaficCommands(2) = "optimize"
        ' calcein uses the shared zsource, not the per-source redshifts placed in the point
        ' parameters.
        modData.strGlaficCommands(3) = "calcein  " & modData.zsource
        modData.strGlaficCommands(4) = "calcmr"
        modData.strGlaficCommands(5) = "calcimg"
        modData.strGlaficCommands(6) = "findimg"

        If modData.Verbose = True Then
            MessageBox.Show("Lenstool Model translated to Glafic")
        End If
    End Sub
    ''' <summary>
    ''' Builds lensmodel input from Lenstool data. Cosmology comes from the shared scalars. The
    ''' alpha lens takes its centre, ellipticity and angle by key from Lenstool section 3. A default
    ''' galaxy row is set, and source rows are copied from the image table. The data file is opened
    ''' here and its name recorded in the data entry.
    ''' </summary>
    Public Sub TransLenstooltoGravlens()
        'French Guiana section
        Dim i As Integer
        Dim jj As Integer
        Dim k As Integer

        modData.FullModelname = "lensmodel" & modData.ModelName
        modData.Outputfile = modData.Filepath & "\" & modData.FullModelname & ".input"

        Dim Datafilename As String
        Dim GravlensDatafilename As String
        Datafilename = "lensmodel" & modData.ModelName
        GravlensDatafilename = modData.Filepath & "\" & Datafilename & ".dat"
        modData.GravLensDatafilenum = FreeFile()
        FileOpen(modData.GravLensDatafilenum, GravlensDatafilename, OpenMode.Output)
        'Determine GravlensSecondaryparams
        For jj = 1 To 10
            modData.strGravlensSecondaryparams(jj) = ""
            modData.strGravlensSecondaryparamvalues(jj) = ""
        Next jj

        modData.strGravlensPrimparams(0) = "omega"
        modData.strGravlensPrimparamvalues(0) = modData.omega
        modData.strGravlensPrimparams(1) = "lambda"
        modData.strGravlensPrimparamvalues(1) = modData.lambda
        modData.strGravlensPrimparams(2) = "hval"
        modData.strGravlensPrimparamvalues(2) = modData.h0
        modData.strGravlensPrimparams(3) = "hvale"
        modData.strGravlensPrimparamvalues(3) = "1.0e4"
        modData.strGravlensPrimparams(4) = "zlens"
        modData.strGravlensPrimparamvalues(4) = modData.zlens
        modData.strGravlensPrimparams(5) = "zsrc"
        modData.strGravlensPrimparamvalues(5) = modData.zsource
        ' The count starts at 0 and is raised before each of the three fixed entries, so it reads
        ' 3 after gridflag. omitcore then goes to index 3 and data to index 4, ending at 5, the
        ' same layout as the Glafic path.
        modData.intGravlensNSecondary = 0

        modData.intGravlensNSecondary += 1
        modData.strGravlensSecondaryparams(0) = "chimode"
        modData.strGravlensSecondaryparamvalues(0) = "0"
        modData.intGravlensNSecondary += 1
        modData.strGravlensSecondaryparams(1) = "checkparity"
        modData.strGravlensSecondaryparamvalues(1) = "0"
        modData.intGravlensNSecondary += 1
        modData.strGravlensSecondaryparams(2) = "gridflag"
        modData.strGravlensSecondaryparamvalues(2) = "0"

        modData.strGravlensSecondaryparams(modData.intGravlensNSecondary) = "omitcore"
        modData.strGravlensSecondaryparamvalues(modData.intGravlensNSecondary) = "0.05"
        modData.intGravlensNSecondary += 1
        modData.strGravlensSecondaryparams(modData.intGravlensNSecondary) = "data"
        modData.strGravlensSecondaryparamvalues(modData.intGravlensNSecondary) = Datafilename & ".dat"
        modData.intGravlensNSecondary += 1
        modData.intNGravlensgalaxies = 1
        modData.intNGravlensmodels = 1


        modData.strGravlensLensparams(1, 1, 0) = "alpha"
        modData.strGravlensLensparams(1, 1, 1) = "1"
        modData.strGravlensLensparams(1, 1, 2) = "0.00"
        modData.strGravlensLensparams(1, 1, 3) = "0.00"
        modData.strGravlensLensparams(1, 1, 4) = "0"
        modData.strGravlensLensparams(1, 1, 5) = "0"
        modData.strGravlensLensparams(1, 1, 6) = "0"
        modData.strGravlensLensparams(1, 1, 7) = "0"
        modData.strGravlensLensparams(1, 1, 8) = "0"
        modData.strGravlensLensparams(1, 1, 9) = "0"
        modData.strGravlensLensparams(1, 1, 10) = "1"
        For jj = 1 To 10
            modData.strGravlensLensopt(1, 1, jj) = 0
        Next jj
        ' Reads section 3 by key like the Glafic builder, but scans at most ten entries and has no
        ' branch for v_disp. x_centre, y_centre, ellipticite and angle_pos go to columns 2 to 5,
        ' and a repeated key keeps its later value.
        For i = 1 To 10
            If modData.strLenstoolParams(3, i, 0) = "*" Then
                Exit For
            ElseIf modData.strLenstoolParams(3, i, 0) = "x_centre" Then
                modData.strGravlensLensparams(1, 1, 2) = modData.strLenstoolParams(3, i, 1)
            ElseIf modData.strLenstoolParams(3, i, 0) = "y_centre" Then
                modData.strGravlensLensparams(1, 1, 3) = modData.strLenstoolParams(3, i, 1)
            ElseIf modData.strLenstoolParams(3, i, 0) = "ellipticite" Then
                modData.strGravlensLensparams(1, 1, 4) = modData.strLenstoolParams(3, i, 1)
            ElseIf modData.strLenstoolParams(3, i, 0) = "angle_pos" Then
                modData.strGravlensLensparams(1, 1, 5) = modData.strLenstoolParams(3, i, 1)
            End If
        Next i
        ' Collapses runs of spaces in the four columns just read, as in the Glafic builder.
        ' Columns still holding their 0.00 or 0 defaults are unchanged.
        For i = 2 To 5
            Do While InStr(1, modData.strGravlensLensparams(1, 1, i), "  ") > 0
                modData.strGravlensLensparams(1, 1, i) = Replace(modData.strGravlensLensparams(1, 1, i), "  ", " ")
            Loop
        Next i

        modData.Gravlensdatafile = True
        modData.GravlensNGalaxies = 1
        'Set default values for GravlensGals
        modData.GravlensNGalaxies = 1
        ' The same default galaxy row as the Pixelens path: 0.0 throughout, 10000.0 in columns 5,
        ' 7 and 9, and 0.01 in column 3.
        For i = 1 To 9
            modData.strGravlensGals(1, i) = "0.0"
        Next i
        modData.strGravlensGals(1, 5) = "10000.0"
        modData.strGravlensGals(1, 7) = "10000.0"
        modData.strGravlensGals(1, 9) = "10000.0"
        modData.strGravlensGals(1, 3) = "0.01"


        modData.GravlensNSources = modData.intLenstoolNSources
        ' All counts are copied before any row is filled, so the nested loops below read the new
        ' counts.
        For k = 1 To modData.GravlensNSources
            modData.GravlensImages(k) = modData.intLenstoolNImages(k)
        Next k
        ' kk is the source and kkk the image. Columns 3 to 7 are set to 0.00 and x and y come from
        ' Lenstool columns 2 and 3. The Lenstool redshift in column 7 is not carried over.
        For kk = 1 To modData.GravlensNSources
            For kkk = 1 To modData.GravlensImages(kk)
                For i = 3 To 7
                    modData.strGravlensSources(kk, kkk, i) = "0.00"
                Next i

                'French Guiana section
                modData.strGravlensSources(kk, kkk, 1) = modData.strlenstoolImageparams(kk, kkk, 2)
                modData.strGravlensSources(kk, kkk, 2) = modData.strlenstoolImageparams(kk, kkk, 3)
            Next kkk
        Next kk

        modData.intGravlensNCommands = 2
        modData.strGravlensCommand(1) = "calcRein"
        modData.strGravlensCommandParams(1) = "  "
        modData.strGravlensCommand(2) = "optimize"
        modData.strGravlensCommandParams(2) = "   "
        If modData.Verbose = True Then
            MessageBox.Show("Lenstool Model translated to lensmodel")
        End If

    End Sub

    ''' <summary>
    ''' Builds the Pixelens multi layout from lensmodel source rows. Every source gets the shared
    ''' zsource as its redshift. Cosmology comes from omega and lambda.
    ''' </summary>
    Public Sub TransGravlenstoPixelens()

        ' French Guiana section

        Dim i, j As Integer
        'Start Translating

        modData.Outputfile = modData.Filepath & "\" & modData.ModelName & ".pixelens"
        modData.strPixelensModeltype = "multi"
        modData.strPixelensPrimparams(0) = "object"
        modData.strPixelensPrimparamvalues(0) = modData.ModelName
        modData.strPixelensPrimparams(1) = "pixrad"
        modData.strPixelensPrimparamvalues(1) = "12"
        modData.strPixelensPrimparams(2) = "zlens"
        modData.strPixelensPrimparamvalues(2) = modData.zlens
        modData.strPixelensSecparams(9) = "cosm"
        modData.strPixelensSecparamvalues(9) = modData.omega
        modData.strPixelensSecparamvalues(10) = modData.lambda
        For j = 1 To 8
            modData.strPixelensSecparams(j) = " "
        Next j

        ' One Pixelens source per lensmodel source. Header row 0 holds zsource and the image count
        ' as text. Image rows hold x and y, with 1 in column 3.
        modData.intNSource = modData.GravlensNSources
        For i = 1 To modData.intNSource
            modData.strSource(i, 0, 0) = modData.zsource
            modData.strSource(i, 0, 1) = Convert.ToString(modData.GravlensImages(i))

            For j = 1 To modData.GravlensImages(i)
                ' French Guiana section
                modData.strSource(i, j, 1) = modData.strGravlensSources(i, j, 1)
                modData.strSource(i, j, 2) = modData.strGravlensSources(i, j, 2)
                modData.strSource(i, j, 3) = "1"
            Next j
        Next i

        If modData.Verbose = True Then
            MessageBox.Show("Gravlens Model translated to Pixelens")
        End If

    End Sub


    ''' <summary>
    ''' Builds Glafic input from lensmodel arrays. Cosmology is copied by index from the lensmodel
    ''' primary values. A sie lens takes its centre and shape from the alpha lens columns. Each
    ''' point source's obs rows come from the source rows, and every point gets the shared zsource
    ''' as its redshift.
    ''' </summary>
    Public Sub TransGravlenstoGlafic()
        'French Guiana section
        Dim i As Integer
        modData.FullModelname = "Glafic" & modData.ModelName
        modData.Outputfile = modData.Filepath & "\" & modData.FullModelname & ".input"
        modData.strGlaficPrimparams(0) = "omega"
        ' lensmodel values 0 omega, 1 lambda, 2 hval and 4 zlens feed Glafic indexes 0 to 3.
        ' lensmodel index 3, hvale, has no Glafic counterpart here.
        modData.strGlaficPrimparamvalues(0) = modData.strGravlensPrimparamvalues(0)
        modData.strGlaficPrimparams(1) = "lambda"
        modData.strGlaficPrimparamvalues(1) = modData.strGravlensPrimparamvalues(1)
        modData.strGlaficPrimparams(2) = "hubble"
        modData.strGlaficPrimparamvalues(2) = modData.strGravlensPrimparamvalues(2)
        modData.strGlaficPrimparams(3) = "zl"
        modData.strGlaficPrimparamvalues(3) = modData.strGravlensPrimparamvalues(4)
        modData.strGlaficPrimparams(4) = "weos"
        modData.strGlaficPrimparamvalues(4) = "-1.0"
        modData.strGlaficPrimparams(5) = "pix_ext"
        modData.strGlaficPrimparamvalues(5) = "0.1"
        modData.strGlaficPrimparams(6) = "pix_poi"
        modData.strGlaficPrimparams(7) = "xmin"
        modData.strGlaficPrimparams(8) = "ymin"
        modData.strGlaficPrimparams(9) = "xmax"
        modData.strGlaficPrimparams(10) = "ymax"
        modData.strGlaficPrimparams(11) = "maxlev"
        modData.strGlaficPrimparams(12) = "prefix"
        modData.strGlaficPrimparamvalues(6) = "1.0"
        modData.strGlaficPrimparamvalues(7) = "-20.0"
        modData.strGlaficPrimparamvalues(8) = "-20.0"
        modData.strGlaficPrimparamvalues(9) = "30.0"
        modData.strGlaficPrimparamvalues(10) = "30.0"
        modData.strGlaficPrimparamvalues(11) = "5"
        modData.strGlaficPrimparamvalues(12) = modData.FullModelname

        modData.intGlaficNlenses = 1
        modData.strGlaficLensparams(1, 0) = "sie"
        modData.strGlaficLensparams(1, 1) = "300"
        ' Alpha lens columns 2 to 5 feed Glafic columns 2 to 5 directly. Column 1 is fixed at 300
        ' rather than copied.
        modData.strGlaficLensparams(1, 2) = modData.strGravlensLensparams(1, 1, 2)
        modData.strGlaficLensparams(1, 3) = modData.strGravlensLensparams(1, 1, 3)
        modData.strGlaficLensparams(1, 4) = modData.strGravlensLensparams(1, 1, 4)
        modData.strGlaficLensparams(1, 5) = modData.strGravlensLensparams(1, 1, 5)
        For j = 6 To 7
            modData.strGlaficLensparams(1, j) = "0.00"
        Next j
        modData.intGlaficOptimizeflag = 1
        For j = 1 To 7
            modData.strGlaficLensopt(1, j) = 0
        Next j

        modData.intGlaficNPoint = modData.GravlensNSources
        For i = 1 To modData.intGlaficNPoint
            For j = 1 To 3
                modData.strGlaficPointopt(i, j) = 0
            Next j
            ' Each point takes its image count from GravlensImages and its redshift from zsource.
            ' Its flags and parameters 2 and 3 are reset in the same loop.
            modData.intGlaficobsfile(i) = modData.GravlensImages(i)
            modData.strGlaficPointparams(i, 1) = modData.zsource
            modData.strGlaficPointparams(i, 2) = "0.00"
            modData.strGlaficPointparams(i, 3) = "0.00"
        Next i

        ' French Guiana section

        For i = 1 To modData.intGlaficNPoint

            ' The usual obs layout: columns 3 to 7 at 0.00 and column 8 at 0, then x and y from
            ' source columns 1 and 2. lensmodel columns 3 to 7 are not copied.
            For j = 1 To modData.intGlaficobsfile(i)
                For k = 3 To 7
                    modData.strGlaficobsfile(i, j, k) = "0.00"
                Next k
                modData.strGlaficobsfile(i, j, 8) = "0"

                modData.strGlaficobsfile(i, j, 1) = modData.strGravlensSources(i, j, 1)
                modData.strGlaficobsfile(i, j, 2) = modData.strGravlensSources(i, j, 2)
            Next j
        Next i
        ' Written after every obs row is filled and before the secondary settings and commands.
        GlaficObsWrite()
        ' Prepare output parameterfile
        modData.intGlaficSecvalues = 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "chi2_splane"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "0"
        modData.intGlaficSecvalues = modData.intGlaficSecvalues + 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "chi2_checknimg"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "1"
        modData.intGlaficSecvalues = modData.intGlaficSecvalues + 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "chi2_restart"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "-1"
        modData.intGlaficSecvalues = modData.intGlaficSecvalues + 1
        modData.strGlaficSecparams(modData.intGlaficSecvalues) = "hvary"
        modData.strGlaficSecparamvalues(modData.intGlaficSecvalues) = "0"

        ' The same six commands as the other Glafic builders, with calcein using zsource.
        modData.intGlaficNCommands = 6
        modData.strGlaficCommands(1) = "readobs_point  " & modData.Glaficobsfilename
        modData.strGlaficCommands(2) = "optimize"
        modData.strGlaficCommands(3) = "calcein  " & modData.zsource
        modData.strGlaficCommands(4) = "calcmr"
        modData.strGlaficCommands(5) = "calcimg"
        modData.strGlaficCommands(6) = "findimg"
        If modData.Verbose = True Then
            MessageBox.Show("Lensmodel Model translated to Glafic")
        End If

    End Sub
    ''' <summary>
    ''' Builds Lenstool parameters from lensmodel arrays after the usual reset of the parameter and
    ''' image tables. Image rows take their positions from the source rows and the shared zsource as
    ''' their redshift, and are written to the catalogue. The potential section takes its centre,
    ''' ellipticity and angle from the alpha lens, while v_disp stays at 300.0.
    ''' </summary>
    Public Sub TransGravlenstoLenstool()
        Dim i, j, k As Integer
        modData.FullModelname = "Lenstool" & modData.ModelName
        modData.Outputfile = modData.Filepath & "\" & modData.FullModelname & ".par"

        For i = 1 To modData.intLenstoolNPrimary
            For j = 1 To 20
                modData.strLenstoolParams(i, j, 1) = "*"
            Next j
        Next i
        For i = 1 To 20
            modData.intLenstoolNImages(i) = 20
            For j = 1 To modData.intLenstoolNImages(i)
                For k = 1 To 8
                    modData.strlenstoolImageparams(i, j, k) = "*"
                Next k
            Next j
        Next i
        For i = 3 To modData.intLenstoolNPrimary
            modData.strLenstoolParams(i, 0, 1) = "alan"
        Next i

        ' Counts are copied before the rows are filled. Sources past GravlensNSources keep 20 rows
        ' of "*" from the reset.
        modData.intLenstoolNSources = modData.GravlensNSources
        For i = 1 To modData.intLenstoolNSources
            modData.intLenstoolNImages(i) = modData.GravlensImages(i)
        Next i

        For i = 1 To modData.intLenstoolNSources
            For j = 1 To modData.intLenstoolNImages(i)
                For k = 4 To 8
                    modData.strlenstoolImageparams(i, j, k) = "0.00"
                Next k
                ' French Guiana section

                modData.strlenstoolImageparams(i, j, 1) = Convert.ToString(j) & modData.strAlphabet(j)
                modData.strlenstoolImageparams(i, j, 2) = modData.strGravlensSources(i, j, 1)
                modData.strlenstoolImageparams(i, j, 3) = modData.strGravlensSources(i, j, 2)
                'intLenstoolNImages is the number multiple image sets in SOURCE REDSHIFT 1
                modData.strlenstoolImageparams(i, j, 7) = modData.zsource
            Next j
        Next i
        ' Written once all sources' rows are filled and before the sections are set.
        LenstoolcatWrite()


        modData.strLenstoolParams(1, 1, 0) = "image"
        modData.strLenstoolParams(1, 1, 1) = "1"
        modData.strLenstoolParams(1, 1, 2) = modData.FullModelname & ".cat"
        modData.strLenstoolParams(1, 2, 0) = "grille"
        modData.strLenstoolParams(1, 2, 1) = "1"
        modData.strLenstoolParams(1, 2, 2) = "100"
        modData.strLenstoolParams(1, 2, 3) = modData.zsource
        modData.strLenstoolParams(1, 3, 0) = "reference"
        modData.strLenstoolParams(1, 3, 1) = "0"
        modData.strLenstoolParams(1, 3, 2) = "0.00"
        modData.strLenstoolParams(1, 3, 3) = "0.00"
        modData.strLenstoolParams(1, 4, 0) = "source"
        modData.strLenstoolParams(1, 4, 1) = "0"
        modData.strLenstoolParams(1, 5, 0) = "inverse"
        modData.strLenstoolParams(1, 5, 1) = "3"
        modData.strLenstoolParams(1, 6, 0) = "*"
        modData.strLenstoolParams(2, 1, 0) = "nombre"
        modData.strLenstoolParams(2, 1, 1) = "100"
        modData.strLenstoolParams(2, 2, 0) = "polaire"
        modData.strLenstoolParams(2, 2, 1) = "0"
        modData.strLenstoolParams(2, 3, 0) = "nlentille"
        modData.strLenstoolParams(2, 3, 1) = "1"
        modData.strLenstoolParams(2, 4, 0) = "nlens_opt"
        modData.strLenstoolParams(2, 4, 1) = "2"
        modData.strLenstoolParams(2, 5, 0) = "*"
        modData.intLenstoolPotential = 1
        modData.strLenstoolParams(3, 0, 1) = " "
        modData.strLenstoolParams(3, 1, 0) = "profil"
        modData.strLenstoolParams(3, 1, 1) = "1"
        modData.strLenstoolParams(3, 2, 0) = "z_lens"
        modData.strLenstoolParams(3, 2, 1) = modData.zlens
        modData.strLenstoolParams(3, 3, 0) = "x_centre"
        ' Alpha lens columns 2 to 5 map to x_centre, y_centre, ellipticite and angle_pos, the
        ' mapping the Lenstool-to-lensmodel scan uses in reverse.
        modData.strLenstoolParams(3, 3, 1) = modData.strGravlensLensparams(1, 1, 2)
        modData.strLenstoolParams(3, 4, 0) = "y_centre"
        modData.strLenstoolParams(3, 4, 1) = modData.strGravlensLensparams(1, 1, 3)
        modData.strLenstoolParams(3, 5, 0) = "ellipticite"
        modData.strLenstoolParams(3, 5, 1) = modData.strGravlensLensparams(1, 1, 4)
        modData.strLenstoolParams(3, 6, 0) = "angle_pos"
        modData.strLenstoolParams(3, 6, 1) = modData.strGravlensLensparams(1, 1, 5)
        modData.strLenstoolParams(3, 7, 0) = "v_disp"
        modData.strLenstoolParams(3, 7, 1) = "300.0"

        modData.strLenstoolParams(3, 8, 0) = "*"
        modData.intLenstoolLimit = 1
        modData.strLenstoolParams(4, 0, 1) = " "
        modData.strLenstoolParams(4, 1, 0) = "x_centre"
        modData.strLenstoolParams(4, 1, 1) = "0"
        modData.strLenstoolParams(4, 1, 2) = "-2.0  2.0  0.1"
        modData.strLenstoolParams(4, 2, 0) = "y_centre"
        modData.strLenstoolParams(4, 2, 1) = "0"
        modData.strLenstoolParams(4, 2, 2) = "-2.0  2.0  0.1"
        modData.strLenstoolParams(4, 3, 0) = "v_disp"
        modData.strLenstoolParams(4, 3, 1) = "0"
        modData.strLenstoolParams(4, 3, 2) = "50.0  1000.0  1.00"
        modData.strLenstoolParams(4, 4, 0) = "*"
        modData.strLenstoolParams(11, 0, 1) = " "
        modData.strLenstoolParams(11, 1, 0) = "xmax"
        modData.strLenstoolParams(11, 1, 1) = "50.0"
        modData.strLenstoolParams(11, 2, 0) = "xmin"
        modData.strLenstoolParams(11, 2, 1) = "-50.0"
        modData.strLenstoolParams(11, 3, 0) = "ymax"
        modData.strLenstoolParams(11, 3, 1) = "50.0"
        modData.strLenstoolParams(11, 4, 0) = "ymin"
        modData.strLenstoolParams(11, 4, 1) = "-50.0"
        modData.strLenstoolParams(11, 5, 0) = "*"
        modData.strLenstoolParams(6, 0, 1) = " "
        modData.strLenstoolParams(6, 1, 0) = "nplan"
        modData.strLenstoolParams(6, 1, 1) = "1"
        modData.strLenstoolParams(6, 1, 2) = modData.zsource
        modData.strLenstoolParams(6, 2, 0) = "dmax"
        modData.strLenstoolParams(6, 2, 1) = "0.0"
        modData.strLenstoolParams(6, 3, 0) = "algorithm"
        modData.strLenstoolParams(6, 3, 1) = "MARCHINGSQUARES"
        modData.strLenstoolParams(6, 4, 0) = "limitHigh"
        modData.strLenstoolParams(6, 4, 1) = "0.05"
        modData.strLenstoolParams(6, 5, 0) = "limitLow"
        modData.strLenstoolParams(6, 5, 1) = "0.01"
        modData.strLenstoolParams(6, 6, 0) = "*"
        modData.strLenstoolParams(7, 0, 1) = " "
        modData.strLenstoolParams(7, 1, 0) = "iso"
        modData.strLenstoolParams(7, 1, 1) = "0 0 1.000 0.000 0.000"
        modData.strLenstoolParams(7, 2, 0) = "name"
        modData.strLenstoolParams(7, 2, 1) = "best"
        modData.strLenstoolParams(7, 3, 0) = "profil"
        modData.strLenstoolParams(7, 3, 1) = "0 10"
        modData.strLenstoolParams(7, 4, 0) = "contour"
        modData.strLenstoolParams(7, 4, 1) = "0 10"
        modData.strLenstoolParams(7, 5, 0) = "large_dist"
        modData.strLenstoolParams(7, 5, 1) = "0.300"
        modData.strLenstoolParams(7, 6, 0) = "*"
        modData.strLenstoolParams(9, 0, 1) = " "
        modData.strLenstoolParams(9, 1, 0) = "omegaM"
        modData.strLenstoolParams(9, 1, 1) = modData.omega
        modData.strLenstoolParams(9, 2, 0) = "omegaX"
        modData.strLenstoolParams(9, 2, 1) = modData.lambda
        modData.strLenstoolParams(9, 3, 0) = "wX"
        ' French Guiana section
        ' The lensmodel data holds no value for wX, so it is set to negative one.
        modData.strLenstoolParams(9, 3, 1) = "-1.0"
        Dim h0fraction As Single
        ' The same H0 rule as the Glafic path: 100 times h0, so 0.7 gives 70.
        h0fraction = 100.0 * Convert.ToSingle(modData.h0)
        modData.strLenstoolParams(9, 4, 0) = "H0"
        modData.strLenstoolParams(9, 4, 1) = Convert.ToString(h0fraction)
        modData.strLenstoolParams(9, 5, 0) = "omegaK"
        modData.strLenstoolParams(9, 5, 1) = "0.0"
        modData.strLenstoolParams(9, 6, 0) = "wa"
        modData.strLenstoolParams(9, 6, 1) = "0.0"
        modData.strLenstoolParams(9, 7, 0) = "*"
        ' French Guiana section
        ' Gravlens assumes all images have the same redshift
        modData.strLenstoolParams(13, 0, 1) = " "
        modData.strLenstoolParams(13, 1, 0) = "multfile"
        modData.strLenstoolParams(13, 1, 1) = "1  " & modData.FullModelname & ".cat"
        modData.strLenstoolParams(13, 2, 0) = "mult_wcs"
        modData.strLenstoolParams(13, 2, 1) = "1"
        modData.strLenstoolParams(13, 3, 0) = "sigposArcsec"
        modData.strLenstoolParams(13, 3, 1) = "0.010"
        modData.strLenstoolParams(13, 4, 0) = "forme"
        modData.strLenstoolParams(13, 4, 1) = "0"
        modData.strLenstoolParams(13, 5, 0) = "*"
        modData.strLenstoolParams(14, 0, 1) = " "
        modData.strLenstoolParams(14, 1, 0) = "z_source"
        ' The same zsource as the image rows, the grid entry and nplan, so every source redshift
        ' in this output is the same value.
        modData.strLenstoolParams(14, 1, 1) = modData.zsource
        modData.strLenstoolParams(14, 2, 0) = "*"
        If modData.Verbose = True Then
            MessageBox.Show("Gravlens Model translated to Lenstool")
        End If

    End Sub

End Module
