<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class DBrestoreTests
    Private Const DB As String = "C:\ProgramData\TorvaRen Systems\Convecto\cnvSQLDB.mxdb"

    ' Runs the test in a new temporary working folder, where the program's fixed paths are plain file names.
    Private Sub InTempFolder(ByVal test As Action)
        Dim previous As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Try
            test()
        Finally
            Environment.CurrentDirectory = previous
        End Try
    End Sub

    <Fact>
    Public Sub StartShowsTitleAndRestoreText()
        Using form As New DBrestore()
            Assert.Equal("Convecto Database Restore", form.Text)
            Assert.Contains("backup file", form.Controls.Find("Label2", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub RestoreReplacesDatabaseAndKeepsDatedCopy()
        InTempFolder(Sub()
                         File.WriteAllText(DB, "old")
                         File.WriteAllText("CnvDbBackup121526-10:00.bak", "backup")
                         Assert.True(New DBrestore().dbRestore(-99, "CnvDbBackup121526-10:00.bak"))
                         Assert.Equal("backup", File.ReadAllText(DB))
                         Assert.Equal("old", File.ReadAllText("C:\ProgramData\TorvaRen Systems\Convecto\cnvSQLDB." & Now.ToString("MMddyyyy") & ".org"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub RestoreRefusesOtherKeyAndMissingDatabase()
        InTempFolder(Sub()
                         File.WriteAllText("b.bak", "backup")
                         Assert.False(New DBrestore().dbRestore(-99, "b.bak"))
                         Assert.Equal("backup", File.ReadAllText("b.bak"))
                         File.WriteAllText(DB, "old")
                         Assert.False(New DBrestore().dbRestore(1, "b.bak"))
                         Assert.Equal("old", File.ReadAllText(DB))
                         Assert.Equal(2, Directory.GetFiles(".").Length)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Dim form As New DBrestore()
        form.Show()
        CType(form.Controls.Find("exitButton", True)(0), Button).PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class
