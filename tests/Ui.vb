<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a person would: Run carries out an action and answers each modal
''' form it opens, in order, from Application.Idle. A form that no answer is left for is closed and
''' reported.
''' </summary>
Friend Module Ui
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New HashSet(Of Form)
    Private unexpected As String

    Sub Run(action As Action, ParamArray replies() As Action(Of Form))
        answers.Clear()
        For Each r In replies
            answers.Enqueue(r)
        Next
        unexpected = ""
        ' The ticks keep the message loops waking, so Idle comes again after each dialog opens.
        Dim ticks As New Timer With {.Interval = 50, .Enabled = True}
        AddHandler Application.Idle, AddressOf OnIdle
        Try
            action()
        Finally
            RemoveHandler Application.Idle, AddressOf OnIdle
            ticks.Dispose()
        End Try
        Assert.Equal("", unexpected)
        Assert.Empty(answers)
    End Sub

    Private Sub OnIdle(sender As Object, e As EventArgs)
        Dim top As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f) Then top = f
        Next
        If top Is Nothing Then Exit Sub
        answered.Add(top)
        If answers.Count = 0 Then
            unexpected &= top.GetType().Name & " "
            top.Close()
        Else
            answers.Dequeue()(top)
        End If
    End Sub

    ''' <summary>Fills the first boxes of a Params dialog and presses OK.</summary>
    Function Fill(ParamArray values() As String) As Action(Of Form)
        Return Sub(f)
                   Assert.IsType(Of Params)(f)
                   For i = 1 To values.Length
                       f.Controls("TextBox" & i).Text = values(i - 1)
                   Next
                   DirectCast(f.Controls("Button1"), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Presses Cancel on a Params dialog.</summary>
    Function CancelParams() As Action(Of Form)
        Return Sub(f) DirectCast(f.Controls("Button2"), Button).PerformClick()
    End Function

    ''' <summary>Closes a message box or a file or folder dialog, as its Cancel or close box would.</summary>
    Function Dismiss() As Action(Of Form)
        Return Sub(f) f.Close()
    End Function

    ''' <summary>Chooses the folder in the folder dialog, as a click on its node would, and presses OK.</summary>
    Function ChooseFolder(dir As String) As Action(Of Form)
        Return Sub(f)
                   Dim dialog = DirectCast(f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), FolderBrowserDialog)
                   dialog.SelectedPath = dir
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
               End Sub
    End Function

    ''' <summary>Types the file name into the open-file dialog and presses Open.</summary>
    Function OpenFile(name As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = name
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>The lines of a file, each with its runs of spaces made one and trimmed.</summary>
    Function Lines(model As String) As List(Of String)
        Return File.ReadAllLines(model).Select(Function(l) String.Join(" ", l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))).ToList()
    End Function

    ''' <summary>The tokens of the first line of a file whose first token is key.</summary>
    Function Row(model As String, key As String) As String()
        Return Lines(model).Select(Function(l) l.Split(" "c)).First(Function(t) t(0) = key)
    End Function

    ''' <summary>A fresh output folder, set as Filepath, with the model state of a new session.</summary>
    Function Fresh(name As String) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "lens-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Filepath = dir
        ModelName = name
        strModelgenerated = ""
        MadeGlafic = False
        MadeGravlens = False
        MadeLenstool = False
        MadePixelens = False
        Glaficobsfile = False
        Gravlensdatafile = False
        intGravlensNSecondary = 0
        intLenstoolPotential = 0
        intGlaficNlenses = 0
        intGlaficNExtsources = 0
        Array.Clear(strGlaficPointopt, 0, strGlaficPointopt.Length)
        Return dir
    End Function
End Module
