Public Class StartTests
    <Fact>
    Sub MainWindowShowsVersionAndItsGroups()
        Using main As New LensGenMain()
            main.Show()
            Assert.EndsWith(strVersion & VerDate, main.Label1.Text)
            Assert.True(main.GroupBox3.Visible)
            Assert.True(main.GroupBox1.Visible)
            Assert.False(main.GroupBox2.Visible)
        End Using
    End Sub
End Class
