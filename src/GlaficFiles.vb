Public Class GlaficFiles
    ''' <summary>
    ''' Names the output as the translations into glafic do, gives the primary parameters the names
    ''' ParseGlafic gives them, and lists the lens and extended source models of the modData tables.
    ''' </summary>
    Private Sub GlaficFiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim names() As String = {"omega", "lambda", "hubble", "zl", "weos", "pix_ext", "pix_poi", "xmin", "ymin", "xmax", "ymax", "maxlev", "prefix"}
        FullModelname = "Glafic" & ModelName
        Outputfile = Filepath & "\" & FullModelname & ".input"
        For i = 0 To 12
            strGlaficPrimparams(i) = names(i)
        Next i
        intGlaficSecvalues = 0
        intGlaficNlenses = 0
        intGlaficNExtsources = 0
        intGlaficNPoint = 0
        intGlaficNCommands = 0
        For j = 0 To Nlensmodels - 1
            ListBox1.Items.Add(Glaficlensmodels(j, 0))
        Next j
        For j = 0 To extsourcemodels.GetLength(0) - 1
            ListBox2.Items.Add(extsourcemodels(j, 0))
        Next j
    End Sub

    ''' <summary>
    ''' The labels of row j of a model table, after its keyword.
    ''' </summary>
    Private Function Labels(table(,) As String, j As Integer) As String()
        Dim row(table.GetLength(1) - 2) As String
        For i = 1 To table.GetLength(1) - 1
            row(i - 1) = table(j, i)
        Next i
        Return row
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim names(11) As String
        Array.Copy(strGlaficPrimparams, names, 12)
        Params.Ask("glafic Primary", names)
        For i = 0 To 11
            strGlaficPrimparamvalues(i) = strParamvalues(i + 1)
        Next i
        strGlaficPrimparamvalues(12) = FullModelname
        omega = strGlaficPrimparamvalues(0)
        lambda = strGlaficPrimparamvalues(1)
        h0 = strGlaficPrimparamvalues(2)
        zlens = strGlaficPrimparamvalues(3)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim names() As String = {"chi2_splane", "chi2_checknimg", "chi2_restart", "hvary"}
        Params.Ask("glafic Secondary", names)
        intGlaficSecvalues = 0
        For i = 0 To 3
            If strParamvalues(i + 1) <> "" Then
                intGlaficSecvalues = intGlaficSecvalues + 1
                strGlaficSecparams(intGlaficSecvalues) = names(i)
                strGlaficSecparamvalues(intGlaficSecvalues) = strParamvalues(i + 1)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Adds row j of a model table as model n of its kind: its keyword, its values, then its 0/1
    ''' optimisation flags, one for each label.
    ''' </summary>
    Private Sub AddModel(kind As String, table(,) As String, j As Integer, n As Integer, values(,) As String, opt(,) As Object)
        Dim names() As String = Labels(table, j)
        values(n, 0) = table(j, 0)
        Params.Ask(kind & " " & Convert.ToString(n), names)
        For i = 1 To names.Length
            values(n, i) = strParamvalues(i)
        Next i
        Params.Ask("Optimizations 0/1  " & kind & " " & Convert.ToString(n), names)
        For i = 1 To names.Length
            opt(n, i) = strParamvalues(i)
        Next i
        intGlaficOptimizeflag = 1
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        AddModel("Lens", Glaficlensmodels, ListBox1.SelectedIndex, intGlaficNlenses + 1, strGlaficLensparams, strGlaficLensopt)
        intGlaficNlenses = intGlaficNlenses + 1
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        AddModel("Extended Source", extsourcemodels, ListBox2.SelectedIndex, intGlaficNExtsources + 1, strGlaficExtsourceparams, strGlaficExtsourceopt)
        intGlaficNExtsources = intGlaficNExtsources + 1
    End Sub

    ''' <summary>
    ''' Adds a point source: z, x and y, their 0/1 flags, then its images in the columns of the obs
    ''' file. The first point's z is the source redshift.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim n As Integer = intGlaficNPoint + 1
        Params.Ask("Point Source " & Convert.ToString(n), "z", "x", "y")
        For i = 1 To 3
            strGlaficPointparams(n, i) = strParamvalues(i)
        Next i
        Params.Ask("Optimizations 0/1  Point Source " & Convert.ToString(n), "z", "x", "y")
        For i = 1 To 3
            strGlaficPointopt(n, i) = strParamvalues(i)
        Next i
        Params.Ask("Point Source " & Convert.ToString(n), "# Images")
        intGlaficobsfile(n) = Convert.ToUInt16(strParamvalues(1))
        For j = 1 To intGlaficobsfile(n)
            Params.Ask("Image #" & Convert.ToString(j), "x", "y", "f", "errxy", "errf", "dt", "errdt", "parity")
            For k = 1 To 8
                strGlaficobsfile(n, j, k) = strParamvalues(k)
            Next k
        Next j
        intGlaficNPoint = n
        intGlaficOptimizeflag = 1
        If n = 1 Then zsource = strGlaficPointparams(1, 1)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        intGlaficNCommands = intGlaficNCommands + 1
        strGlaficCommands(intGlaficNCommands) = TextBox1.Text
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' When a point has images, the obs file is written and read first among the commands, as in the
    ''' translations into glafic.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim images As Integer = 0
        For i = 1 To intGlaficNPoint
            images = images + intGlaficobsfile(i)
        Next i
        If images > 0 Then
            GlaficObsWrite()
            For i = intGlaficNCommands To 1 Step -1
                strGlaficCommands(i + 1) = strGlaficCommands(i)
            Next i
            strGlaficCommands(1) = "readobs_point  " & Glaficobsfilename
            intGlaficNCommands = intGlaficNCommands + 1
        End If
        GlaficWrite()
        strModelgenerated = "Glafic"
        Close()
    End Sub
End Class
