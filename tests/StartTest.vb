''' <summary>
''' Checks three things. The built program starts and stays up under mono, each menu button opens
''' its screen, and cancelling the folder dialog leaves the text box unchanged.
''' </summary>
Public Class StartTest
    <Fact>
    Public Sub ProgramOpensOnStart()
        Dim p As Process = Process.Start("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ralleren.exe") & """")
        Try
            ' WaitForExit returning False after five seconds means the process is still running,
            ' which is the pass condition.
            Assert.False(p.WaitForExit(5000))
        Finally
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub ButtonsOpenTheirScreens()
        Dim f As New start
        f.Show()
        f.Command1.PerformClick()
        f.Command2.PerformClick()
        f.Command3.PerformClick()
        f.Command4.PerformClick()
        f.Command5.PerformClick()
        Dim open = Application.OpenForms.Cast(Of Form).Select(Function(o) o.GetType()).ToList()
        Assert.Contains(GetType(AllCpy), open)
        Assert.Contains(GetType(SubCpy), open)
        Assert.Contains(GetType(MultiOne), open)
        Assert.Contains(GetType(AuthorOne), open)
        Assert.Contains(GetType(CsvOne), open)
        ' The forms opened here are closed so they do not stay open into later tests.
        For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
            o.Close()
        Next
    End Sub

    <Fact>
    Public Sub DirButtonOpensFolderDialogAndCancelKeepsText()
        Using f As New AllCpy
            f.Show()
            f.txtIn.Text = "keep"
            Dim shown As String = Nothing
            Using d As New Dialogs(Sub(o)
                                       shown = o.GetType().FullName
                                       ' Cancel closes the dialog, and shown being set proves that
                                       ' a modal form other than a message box appeared.
                                       o.DialogResult = DialogResult.Cancel
                                   End Sub)
                f.Command4.PerformClick()
            End Using
            Assert.NotNull(shown)
            Assert.Equal("keep", f.txtIn.Text)
        End Using
    End Sub
End Class
