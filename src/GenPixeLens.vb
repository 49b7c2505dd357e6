Public Class GenPixeLens
    ''' <summary>
    ''' The output name is the one the translations into PixeLens use. Every secondary slot starts
    ''' unanswered.
    ''' </summary>
    Private Sub GenPixeLens_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Outputfile = Filepath & "\" & ModelName & ".pixelens"
        For i = 0 To 10
            strPixelensSecparams(i) = " "
            strPixelensSecparamvalues(i) = " "
        Next i
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Params.Ask("PixeLens Primary", strPixelensprimary)
        For i = 0 To 2
            strPixelensPrimparams(i) = strPixelensprimary(i)
            strPixelensPrimparamvalues(i) = strParamvalues(i + 1)
        Next i
        zlens = strPixelensPrimparamvalues(2)
    End Sub

    ''' <summary>
    ''' An unanswered slot holds " " in name and value, the mark PixelensWrite and the translations
    ''' read as unused.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Params.Ask("PixeLens Secondary", strPixelenssec)
        For i = 0 To 10
            strPixelensSecparams(i) = " "
            strPixelensSecparamvalues(i) = " "
            If strParamvalues(i + 1) <> "" Then
                strPixelensSecparams(i) = strPixelenssec(i)
                strPixelensSecparamvalues(i) = strParamvalues(i + 1)
            End If
        Next i
        zsource = strParamvalues(1)
    End Sub

    ''' <summary>
    ''' Collects the images of the model type chosen in ListBox1: one dialog for a double or a quad,
    ''' and for multi a count of sources, then each source's image count and z, then each image.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        strPixelensModeltype = ListBox1.Text
        If strPixelensModeltype = "double" Then
            Params.Ask("Double", "X1", "Y1", "X2", "Y2", "Dt2")
            strPixelensX1 = strParamvalues(1)
            strPixelensY1 = strParamvalues(2)
            strPixelensX2 = strParamvalues(3)
            strPixelensY2 = strParamvalues(4)
            strPixelensDt2 = strParamvalues(5)
        ElseIf strPixelensModeltype = "quad" Then
            Params.Ask("Quad", "X1", "Y1", "X2", "Y2", "Dt2", "X3", "Y3", "Dt3", "X4", "Y4", "Dt4")
            strPixelensX1 = strParamvalues(1)
            strPixelensY1 = strParamvalues(2)
            strPixelensX2 = strParamvalues(3)
            strPixelensY2 = strParamvalues(4)
            strPixelensDt2 = strParamvalues(5)
            strPixelensX3 = strParamvalues(6)
            strPixelensY3 = strParamvalues(7)
            strPixelensDt3 = strParamvalues(8)
            strPixelensX4 = strParamvalues(9)
            strPixelensY4 = strParamvalues(10)
            strPixelensDt4 = strParamvalues(11)
        ElseIf strPixelensModeltype = "multi" Then
            Params.Ask("Multi", "# Sources")
            intNSource = Convert.ToUInt16(strParamvalues(1))
            For s = 1 To intNSource
                Params.Ask("Source #" & Convert.ToString(s), "# Images", "z")
                strSource(s, 0, 1) = strParamvalues(1)
                strSource(s, 0, 0) = strParamvalues(2)
                For i = 1 To CInt(strSource(s, 0, 1))
                    Params.Ask("Source #" & Convert.ToString(s) & " Image #" & Convert.ToString(i), "x", "y", "dt")
                    For k = 1 To 3
                        strSource(s, i, k) = strParamvalues(k)
                    Next k
                Next i
            Next s
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PixelensWrite()
        strModelgenerated = "Pixelens"
        Close()
    End Sub
End Class
