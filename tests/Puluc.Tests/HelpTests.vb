''' <summary>
''' xUnit tests of the help features: the clear button empties both the info text and the log list,
''' and the rules and paper files lie beside the program's assembly.
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub ClearButtonEmptiesTheGameInfo()
        Run(Sub(F)
                SetUpNewGame()
                log("a line of the game")
                F.btn_clear.PerformClick()
                Assert.Equal("", F.txt_info.Text)
                Assert.Empty(F.lst_log.Items)
            End Sub)
    End Sub

    <Fact>
    Public Sub RulesAndPaperStandBesideTheProgram()
        ' CodeBase is a URI; LocalPath turns it into a file path, and the folder is taken from
        ' that path.
        Dim Folder = IO.Path.GetDirectoryName(New Uri(GetType(MainFrm).Assembly.CodeBase).LocalPath)
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "Rules.chm")))
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "Puluc.pdf")))
    End Sub
End Class
