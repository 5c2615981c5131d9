''' <summary>
''' Checks the shared Common instance returned by GetMe: where its folders sit under My Documents,
''' how CopyFolder and RenameFolder report success, and that its error dialog opens a ShowURL form.
''' The folder tests build their own trees under the temp path and delete them first, so each run
''' starts from the same state. The dialog test runs on the UI thread through FormTests.RunUi and
''' closes the form itself.
''' </summary>
Public Class CommonTests

    <Fact>
    Public Sub AppDirectoryIsUnderScDirectory()
        Dim c As Common = Common.GetMe()
        Assert.Equal(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), Common.COMPANY_NAME), CStr(c.GetSCDirectory()))
        Assert.Equal(Path.Combine(CStr(c.GetSCDirectory()), Common.APP_NAME), CStr(c.GetAppDirectory()))
    End Sub

    <Fact>
    Public Sub CopyFolderMergesAndOverwritesReadOnlyFiles()
        Dim root As String = Path.Combine(Path.GetTempPath(), "IxsaLiaTests", "copy")
        If Directory.Exists(root) Then Directory.Delete(root, True)
        Directory.CreateDirectory(Path.Combine(root, "src", "sub"))
        File.WriteAllText(Path.Combine(root, "src", "sub", "a.txt"), "new")
        Directory.CreateDirectory(Path.Combine(root, "dst", "sub"))
        Dim old As String = Path.Combine(root, "dst", "sub", "a.txt")
        File.WriteAllText(old, "old")
        ' The destination copy is read-only, yet the copy must still replace its "old" text with
        ' "new".
        File.SetAttributes(old, FileAttributes.ReadOnly)

        Assert.True(Common.GetMe().CopyFolder(Path.Combine(root, "src"), Path.Combine(root, "dst")))
        Assert.Equal("new", File.ReadAllText(old))
        ' A missing source returns False, but the destination folder is still created, as the next
        ' line checks.
        Assert.False(Common.GetMe().CopyFolder(Path.Combine(root, "none"), Path.Combine(root, "dst2")))
        Assert.True(Directory.Exists(Path.Combine(root, "dst2")))
    End Sub

    <Fact>
    Public Sub RenameFolderMovesOnlyToNewName()
        Dim root As String = Path.Combine(Path.GetTempPath(), "IxsaLiaTests", "rename")
        If Directory.Exists(root) Then Directory.Delete(root, True)
        Directory.CreateDirectory(Path.Combine(root, "a"))
        Directory.CreateDirectory(Path.Combine(root, "c"))

        Assert.True(Common.GetMe().RenameFolder(Path.Combine(root, "a"), Path.Combine(root, "b")))
        Assert.True(Directory.Exists(Path.Combine(root, "b")))
        ' Renaming onto an existing folder (c) fails, and so does renaming a source (a) that has
        ' already moved away.
        Assert.False(Common.GetMe().RenameFolder(Path.Combine(root, "b"), Path.Combine(root, "c")))
        Assert.False(Common.GetMe().RenameFolder(Path.Combine(root, "a"), Path.Combine(root, "d")))
    End Sub

    <Fact>
    Public Sub ErrorDialogOpensShowUrl()
        Dim shown As String = ""
        FormTests.RunUi(Sub()
                            Using answer As New FormTests.DialogAnswerer
                                answer.OtherForm = Sub(frm)
                                                       shown = frm.GetType().Name
                                                       ' Button1 closes the modal form; until it does, the
                                                       ' dialog call does not return.
                                                       DirectCast(frm, ShowURL).Button1.PerformClick()
                                                   End Sub
                                Common.GetMe().ShowSCNPErrorDialog()
                            End Using
                        End Sub)
        Assert.Equal("ShowURL", shown)
    End Sub

End Class
