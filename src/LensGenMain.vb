Imports System.IO

Public Class LensGenMain
    Inherits System.Windows.Forms.Form

    Private J As Integer
    Private K As Integer
    Private strGravlensDatafilename As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Edit Model button - choose which edit form to use
        GroupBox3.Visible = False


        ' These radio buttons share GroupBox1, so at most one is checked and at most one edit form
        ' opens. The forms are shown modelessly, so this handler carries on at once.
        If (RadioButton1.Checked) Then
            'Edit a Glafic model
            GlaficEdit.Show()

        Else

        End If

        If (RadioButton2.Checked) Then
            'Edit Gravlens model
            GravlensEdit.Show()

        Else

        End If

        If (RadioButton3.Checked) Then
            'Edit Lenstool model
            LenstoolEdit.Show()

        Else

        End If
        If (RadioButton4.Checked) Then
            'Edit Pylens model
            PyLensEdit.Show()

        Else

        End If

        If (RadioButton5.Checked) Then
            'Edit Pixelens model
            PixelensEdit.Show()

        Else

        End If
        If (RadioButton6.Checked) Then
            'Edit GRALE model
            GRALEEdit.Show()

        Else

        End If
        ' Both buttons stay disabled afterwards, so editing and translating cannot be started
        ' again from this form.
        Button3.Enabled = False

        Button1.Enabled = False

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Once generation starts, opening an existing model is blocked for the rest of the
        ' session.
        Button4.Enabled = False
        'The Generrate Button - choose which Generate form to use
        If (RadioButton18.Checked) Then
            'Generate a Glafic model
            GlaficFiles.ShowDialog()

        Else

        End If

        If (RadioButton17.Checked) Then
            'Generate a Gravlens Model
            GravlensGen.ShowDialog()

        Else

        End If

        If (RadioButton16.Checked) Then
            'Generate a Lenstool Model
            GenLenstool.ShowDialog()

        Else

        End If

        If (RadioButton15.Checked) Then
            'Generate a Pylens Model
            PyLensGen.ShowDialog()

        Else

        End If

        If (RadioButton14.Checked) Then
            'Generate a Pixelens Model
            GenPixeLens.ShowDialog()

        Else

        End If
        If (RadioButton13.Checked) Then
            'Generate a GRALE Model
            GRALEGen.ShowDialog()

        Else

        End If
        GroupBox1.Visible = False
        GroupBox3.Visible = False
        GroupBox2.Visible = True
        ' The Generate dialogs above are modal, so strModelgenerated is read only after the chosen
        ' one has closed. An empty value means nothing was generated, and the target choices are
        ' left as they were.
        If (strModelgenerated <> "") Then
            If (strModelgenerated <> "Glafic") Then
                RadioButton7.Enabled = True
            End If
            If (strModelgenerated <> "Gravlens") Then
                RadioButton8.Enabled = True
            End If
            If (strModelgenerated <> "Lenstool") Then
                RadioButton9.Enabled = True
            End If
            ' PyLens, GRALE and LensPerfect targets are always disabled after generating, whatever
            ' model was made.
            RadioButton10.Enabled = False
            If (strModelgenerated <> "Pixelens") Then
                RadioButton11.Enabled = True
            End If
            RadioButton12.Enabled = False
            RadioButton20.Enabled = False


            Button3.Enabled = True

        End If
        Button2.Enabled = False

    End Sub

    Private Sub LensGenMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Appends the version and date to the existing label text, so this must run only once per
        ' load.
        Label1.Text += " / " & strVersion & VerDate
        ' The input group is shown only when BoolReadmodel is set.
        GroupBox1.Visible = BoolReadmodel
        'Turn on or off tests for missing features
        RadioButton15.Visible = BoolPyLens
        ' Each optional package has a radio button in all three groups. All three follow the same
        ' flag, so a package is hidden everywhere or nowhere.
        RadioButton13.Visible = BoolGRALE
        RadioButton21.Visible = BoolLensPerfect
        RadioButton4.Visible = BoolPyLens
        RadioButton6.Visible = BoolGRALE
        RadioButton19.Visible = BoolLensPerfect
        RadioButton10.Visible = BoolPyLens
        RadioButton12.Visible = BoolGRALE
        RadioButton20.Visible = BoolLensPerfect
        Button1.Visible = BoolEditing
        RadioButton1.Visible = True
        RadioButton3.Visible = True
        RadioButton2.Visible = True


        ' The translate group starts hidden and is shown only by Generate or Open Existing Model.
        GroupBox2.Visible = False

    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If TestVersion Then
            ' In a test build the output folder is fixed. Otherwise cancelling the folder dialog
            ' translates nothing.
            Filepath = "Z:\Desktop"
        Else
            Dim BrowseFile As New FolderBrowserDialog
            BrowseFile.Description = "Select Model Files Output Folder"
            If BrowseFile.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Filepath = BrowseFile.SelectedPath
            Else
                Exit Sub
            End If
        End If
        ''''''''''''''''''''Translations''''''''''''''''''''''''''''''

        If (strModelgenerated = "") Then
            'Gravlens Data File, if needed, would now be being output

        Else

            ' A model made by a Generate dialog in this session is translated straight from
            ' memory. The block ends with GoTo TranslationsDone, so no input file is parsed.
            If (strModelgenerated = "Pixelens") Then
                '''''''''''''''''''''''''''''Pixelens translations
                If (RadioButton7.Checked) Then
                    'Translate to Glafic
                    TransPixlenstoGlafic()
                    ' Each Trans routine fills the target format's data before the matching Write
                    ' routine outputs it, so the order must stay.
                    GlaficWrite()

                End If
                If (RadioButton8.Checked) Then
                    'Translate to Gravlens
                    TransPixelenstoGravlens()
                    GravlensWrite()

                End If
                If (RadioButton9.Checked) Then
                    'Translate to Lenstool
                    TransPixelenstoLenstool()
                    LensToolWrite()
                End If

            End If

            If (strModelgenerated = "Glafic") Then
                '''''''''''''''''''''''''Glafic Translations''''''''''''''
                If (RadioButton11.Checked) Then
                    'Translate to Pixelens
                    TransGlafictoPixelens()

                    PixelensWrite()
                End If

                If (RadioButton8.Checked) Then
                    'Translate to Gravlens
                    TransGlafictoGravlens()

                    GravlensWrite()
                End If

                If (RadioButton9.Checked) Then
                    'Translate to Lenstool
                    TransGlafictoLenstool()

                    LensToolWrite()
                End If

            End If

            If (strModelgenerated = "Gravlens") Then
                '''''''''''''''''''''''''''''Gravlens Translations'''''''''''''''''
                If (RadioButton11.Checked) Then
                    'Translate to Pixelens
                    TransGravlenstoPixelens()

                    PixelensWrite()
                End If

                If (RadioButton7.Checked) Then
                    'Translate to Glafic
                    TransGravlenstoGlafic()

                    GlaficWrite()
                End If

                If (RadioButton9.Checked) Then
                    'Translate to Lenstool
                    TransGravlenstoLenstool()

                    LensToolWrite()
                End If
            End If

            If (strModelgenerated = "Lenstool") Then
                '''''''''''''''''''''''''Lenstool Translations'''''''''''''''
                If (RadioButton11.Checked) Then
                    'Translate to Pixelens
                    TransLenstooltoPixelens()
                    PixelensWrite()

                End If

                If (RadioButton7.Checked) Then
                    'Translate to Glafic
                    TransLenstooltoGlafic()
                    GlaficWrite()

                End If

                If (RadioButton8.Checked) Then
                    'Translate to Gravlens
                    TransLenstooltoGravlens()

                    GravlensWrite()
                End If

            End If
            GoTo TranslationsDone

        End If

        'No Recent New Model Generated, create new model from existing Input model file
        'Read in model to be translated
        'Call input format translators to load model data from the model file
        If (strModelType = "Pixelens") Then
            'Read and Parse the input model
            If RadioButton7.Checked Then
                'Listbox with all Pixelens models loaded in is displayed to user who select the one to read
                'The selected model to read is then parsed to extract all of its data
                ParsePixelens()

                'Translation selected for glafic
                TransPixlenstoGlafic()
                ' Stops before GlaficWrite when the translation set TransError, so nothing is
                ' written for that model.
                If TransError = True Then
                    MessageBox.Show("Lost in Translation")
                    Exit Sub
                End If
                'Write it as a Glafic Model
                GlaficWrite()
            End If

            If RadioButton8.Checked Then
                'Gravlens Selected
                ParsePixelens()

                TransPixelenstoGravlens()
                If TransError = True Then
                    MessageBox.Show("Lost in Translation")
                    Exit Sub
                End If
                'Write it as a Gravlens Model
                GravlensWrite()
            End If

            If RadioButton9.Checked Then
                'Lenstool Translation Selected 
                ParsePixelens()

                TransPixelenstoLenstool()
                If TransError = True Then
                    MessageBox.Show("Lost in Translation")
                    Exit Sub
                End If
                'Write it as a Lenstool Model
                LensToolWrite()
            End If
            If RadioButton11.Checked Then
                ParsePixelens()
                ' ParsePixelens must run first, because the output name comes from the first
                ' parsed primary parameter value.
                ModelName = strPixelensPrimparamvalues(0)
                Outputfile = Filepath & "\" & ModelName & ".pixelens"
                'Write it as a Pixelens Model
                PixelensWrite()
            End If


        End If

        If (strModelType = "glafic") Then
            'Parse a glafic Model
            If RadioButton7.Checked Then
                ' ParseGlafic must run before Outputfile is built, since the file name is taken
                ' from strGlaficPrimparamvalues(12).
                ParseGlafic()
                'The obsfile should be set to false in glafic parse
                Outputfile = Filepath & "\" & strGlaficPrimparamvalues(12) & ".input"
                'Glafic to Glafic dosen't make sense but for now write out th glafic file
                GlaficWrite()
                If Glaficobsfile Then GlaficObsWrite()
            End If

            If RadioButton8.Checked Then
                ParseGlafic()
                TransGlafictoGravlens()
                'The Gravlens Parsing will write out the Gravlens Input File and the data file
                GravlensWrite()
            End If

            If RadioButton9.Checked Then
                ParseGlafic()

                TransGlafictoLenstool()
                'Write it as a Lenstool Model
                LensToolWrite()

            End If

            If RadioButton11.Checked Then
                ParseGlafic()

                TransGlafictoPixelens()

                'Write it as a Pixelens Model
                PixelensWrite()

            End If

        End If

        If (strModelType = "lensmodel") Then
            'Parse a Gravlens Model
            If RadioButton7.Checked Then
                ParseLensmodel()
                TransGravlenstoGlafic()
                GlaficWrite()
            End If

            If RadioButton8.Checked Then
                ParseLensmodel()

                Outputfile = Filepath & "\" & ModelName & ".input"
                ' The data file name comes from strGravlensdatacommand, which ParseLensmodel sets,
                ' and the file goes into the chosen output folder. FreeFile gives the next unused
                ' file number. The file is opened for output before GravlensWrite so that
                ' GravlensWrite can write into it.
                strGravlensDatafilename = Filepath & "\" & strGravlensdatacommand
                GravLensDatafilenum = FreeFile()
                'Open the data filename that was read in the parse routine
                FileOpen(GravLensDatafilenum, strGravlensDatafilename, OpenMode.Output)
                'File is now open and ready to write to
                'The Gravlens Parsing will write out the Gravlens Input File and the data file
                GravlensWrite()

            End If

            If RadioButton9.Checked Then
                ParseLensmodel()

                TransGravlenstoLenstool()
                'Write it as a Lenstool Model
                LensToolWrite()
            End If

            If RadioButton11.Checked Then
                ParseLensmodel()

                TransGravlenstoPixelens()
                'Write it as a Pixelens Model
                PixelensWrite()


            End If
        End If

        If (strModelType = "Lenstool") Then
            'Parse the input model
            If RadioButton7.Checked Then
                ParseLenstool()
                TransLenstooltoGlafic()
                GlaficWrite()
            End If
            If RadioButton8.Checked Then
                ParseLenstool()
                TransLenstooltoGravlens()
                GravlensWrite()
            End If

            If RadioButton9.Checked Then
                'Generate a blank Parameter file
                For J = 1 To intLenstoolNPrimary
                    ' Pre-fills the parameter table for primaries 1 to intLenstoolNPrimary, with
                    ' slots 1 to 20 set to "*". This comes before ParseLenstool so parsed values
                    ' overwrite the defaults and unparsed slots keep "*". When intLenstoolNPrimary
                    ' is 0 nothing is filled.
                    strLenstoolParams(J, 0, 1) = "sam"
                    For K = 1 To 20
                        strLenstoolParams(J, K, 0) = "*"

                    Next
                Next
                ParseLenstool()
                Outputfile = Filepath & "\" & ModelName & ".input"
                LenstoolcatWrite()
                'Write it as a Lenstool Model
                LensToolWrite()

            End If

            If RadioButton11.Checked Then
                ParseLenstool()
                TransLenstooltoPixelens()
                'Write it as a Pixelens Model
                PixelensWrite()
            End If
        End If

TranslationsDone:
        Button3.Enabled = True
        ' A target format stays disabled once its Made flag is set, so it cannot be chosen again.
        RadioButton7.Enabled = (Not MadeGlafic)
        RadioButton8.Enabled = (Not MadeGravlens)
        RadioButton9.Enabled = (Not MadeLenstool)
        RadioButton11.Enabled = (Not MadePixelens)

        ' When a Gravlens or Lenstool model was made, the sub returns without the "Model File(s)
        ' Written" message.
        If MadeGravlens Then Exit Sub
        If MadeLenstool Then Exit Sub
        MessageBox.Show("Model File(s) Written")

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Cleared first so that an input choice with no mapping below (PyLens, GRALE, LensPerfect)
        ' matches none of the branches in Button3_Click. The strings must be spelled exactly as
        ' Button3_Click compares them.
        strModelType = ""
        If (RadioButton1.Checked) Then
            strModelType = "glafic"

        End If
        If (RadioButton2.Checked) Then
            strModelType = "lensmodel"

        End If

        If (RadioButton3.Checked) Then
            strModelType = "Lenstool"

        End If
        If (RadioButton5.Checked) Then
            strModelType = "Pixelens"

        End If
        GroupBox3.Visible = False
        GroupBox1.Visible = False

        GroupBox2.Visible = True
        ' Open Existing Model restores the optional targets from the same flags used at load.
        ' PyLens, GRALE and LensPerfect may have been disabled earlier by Generate.
        Button3.Enabled = True
        RadioButton7.Visible = True
        RadioButton8.Visible = True
        RadioButton9.Visible = True
        RadioButton10.Visible = BoolPyLens
        RadioButton11.Visible = True
        RadioButton12.Visible = BoolGRALE
        RadioButton20.Visible = BoolLensPerfect

        OpenFileDialog1.Title = "Select Model File to Read"
        'if cancel was hit don't look for a filename

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            strInputfilename = OpenFileDialog1.FileName
            Dim M_file_info As FileInfo = _
                My.Computer.FileSystem.GetFileInfo(strInputfilename)
            strInputfilepath = M_file_info.DirectoryName
        Else
            ' Cancelling clears the filename and returns before any lines are read, so strModel is
            ' not touched.
            strInputfilename = ""
            Exit Sub
        End If
        'Open file for input and read in all lines making the file
        Dim f0 As StreamReader
        f0 = New StreamReader(strInputfilename)
        intModellines = 0
        strModel(intModellines) = f0.ReadLine
        ' Reads every line of the file into strModel. The loop stops when ReadLine returns
        ' Nothing, and that Nothing is stored too. A three-line file leaves intModellines = 3,
        ' with strModel(0) to strModel(2) filled and strModel(3) Nothing.
        Do Until strModel(intModellines) Is Nothing
            intModellines = intModellines + 1
            strModel(intModellines) = f0.ReadLine
        Loop
        f0.Close()
        f0.Dispose()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ''''''''''''''''''''''''''''''''browse for model filepath

        Dim BrowseFile As New FolderBrowserDialog
        ' Choosing an output folder for a new model blocks opening an existing model.
        Button4.Enabled = False
        BrowseFile.Description = "Select Model File Output Folder"
        If BrowseFile.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Filepath = BrowseFile.SelectedPath
        End If
        ' ModelName is taken from the text box even when the folder dialog is cancelled. After
        ' that, browsing and the name box are locked.
        ModelName = TextBox6.Text
        Button5.Enabled = False
        TextBox6.Enabled = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()

    End Sub

End Class
