'The rules, branches and error paths that the jobs rest on.
Public Class RuleTests

    <Fact>
    Public Sub VersionCheckWithoutAFileLogsTheThreeErrorLinesAndLeavesNoCopy()
        ' No NewestVersion means the versions file is absent, so the download gets a 404.
        Using P As New Program()
            ' After the checking line come exactly these three error lines, and they end the log.
            Assert.EndsWith("> Checking for new version..." & vbNewLine &
                            "> Error: Could not connect to internet to check for new version." & vbNewLine &
                            "> If you are connected to the internet, please be sure any firewall you are running is allowing Folder Axe to connect to the internet." & vbNewLine &
                            "> If all else fails, you may check for a new version manually by going to http://downloads.example/folder-axe.html", P.Log)
            ' A failed check leaves the main window enabled and no downloaded copy behind.
            Assert.True(P.Run(Function() P.Form.Enabled))
            Assert.False(File.Exists(Path.Combine(Application.StartupPath, "program_versions.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub PasteRefusesTextThatIsNoFolderAndAClipboardWithoutText()
        Const Refusal As String = "Text in clipboard is not a valid folder path."
        Using P As New Program()
            ' This path is never created, so the pasted text names no folder.
            P.Choose(Path.Combine(Path.GetTempPath(), "FolderAxeTest-none"))
            Assert.EndsWith("> " & Refusal, P.Log)
            Assert.True(P.IsRed(Refusal))
            ' With the clipboard cleared, Paste still logs the check line before giving the same
            ' refusal.
            P.Run(Sub()
                      Clipboard.Clear()
                      P.Form.btnPaste.PerformClick()
                  End Sub)
            Assert.EndsWith("> Checking if path is valid." & vbNewLine & "> " & Refusal, P.Log)
            Assert.True(P.IsRed(Refusal))
            ' Neither refusal enables the split tabs or fills the path box.
            Assert.False(P.Run(Function() P.Form.tbcSplitType.Enabled))
            Assert.Equal("", P.Run(Function() P.Form.txtFolderPath.Text))
        End Using
    End Sub

    <Fact>
    Public Sub AmountRoundsUpOnlyForLeftOverFilesAndPadsNumbersToTheTotalsWidth()
        Using P As New Program()
            Dim Folder = P.MakeFolder(Enumerable.Range(1, 9).Select(Function(N) "f" & N).ToArray())
            P.Choose(Folder)
            ' 9 files at 3 per folder divide exactly into three folders, with no extra folder for
            ' left-over files.
            P.Split(P.Form.tbpByAmount, Sub() P.Form.ByAtxtNumFiles.Text = "3")
            Assert.Equal({"Folder 1", "Folder 2", "Folder 3"}, Program.Subfolders(Folder))
            Folder = P.MakeFolder(Enumerable.Range(1, 10).Select(Function(N) "f" & N).ToArray())
            P.Choose(Folder)
            ' 10 files at one per folder make ten folders, numbered Folder 01 to Folder 10 so that
            ' every number has the width of 10.
            P.Split(P.Form.tbpByAmount, Sub() P.Form.ByAtxtNumFiles.Text = "1")
            Assert.Equal(Enumerable.Range(1, 10).Select(Function(N) "Folder " & N.ToString("00")), Program.Subfolders(Folder))
        End Using
    End Sub

    <Fact>
    Public Sub NormalSizeSplitKeepsEachFolderStrictlyBelowTheLimit()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a", "b")
            ' Two 512 KB files against 1 MB: the estimate is 1048576 / 1048576 = 1 folder, yet 512
            ' + 512 reaches the limit, so Normal mode opens a second folder.
            Program.ListOrder(Folder, 512 * 1024, 512 * 1024)
            P.Choose(Folder)
            P.Split(P.Form.tbpBySize, Sub() P.Form.ByStxtSize.Text = "1")
            Assert.Contains("> The number of folders to be created is estimated to be 1,", P.Log)
            Assert.Equal({"Folder 00001", "Folder 00002"}, Program.Subfolders(Folder))
        End Using
    End Sub

    <Fact>
    Public Sub NormalSizeSplitGivesAFileAsLargeAsTheLimitAnEmptyFolderOfItsOwn()
        Using P As New Program()
            Dim Folder = P.MakeFolder("big", "small")
            ' A file exactly as large as the limit fills Folder 00001 alone, and the 100 KB file
            ' then opens Folder 00002.
            Dim Order = Program.ListOrder(Folder, 1024 * 1024, 100 * 1024)
            P.Choose(Folder)
            P.Split(P.Form.tbpBySize, Sub() P.Form.ByStxtSize.Text = "1")
            Assert.Equal({"Folder 00001", "Folder 00002"}, Order.Select(Function(F) Program.Placed(Folder)(F)))
            Assert.Equal({"Folder 00001", "Folder 00002"}, Program.Subfolders(Folder))
        End Using
    End Sub

    <Fact>
    Public Sub CompactSizeSplitMakesTheNextFolderWhenNoneHasRoomAndAnEmptyOneTakesAnyFile()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a", "b", "c", "d")
            ' Files of 1024, 600, 600 and 600 KB are split against 1024 KB in Compact mode.
            Dim Order = Program.ListOrder(Folder, 1024 * 1024, 600 * 1024, 600 * 1024, 600 * 1024)
            P.Choose(Folder)
            P.Split(P.Form.tbpBySize, Sub()
                                          P.Form.BySradCompact.PerformClick()
                                          P.Form.ByStxtSize.Text = "1"
                                      End Sub)
            ' The estimate is the ceiling of 2824 / 1024, which is 3.
            Assert.Contains("> 3 folders will be created.", P.Log)
            ' a fills Folder 1 to the limit; b fits nowhere and opens Folder 2; c would make 1200
            ' there, so it takes Folder 3; d likewise takes Folder 4, one more than estimated.
            Assert.Equal({"Folder 1", "Folder 2", "Folder 3", "Folder 4"}, Order.Select(Function(F) Program.Placed(Folder)(F)))
        End Using
    End Sub

    <Fact>
    Public Sub NameSplitWithZeroCharactersPutsEveryFileInOneFolder()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a.txt", "B.md")
            P.Choose(Folder)
            ' With zero characters every prefix is empty, so all files go to one folder whose name
            ' starts with a space.
            P.Split(P.Form.tbpByName, Sub() P.Form.ByNtxtNumChars.Text = "0")
            Assert.Equal({" Folder"}, Program.Subfolders(Folder))
            Assert.Equal(2, Directory.GetFiles(Path.Combine(Folder, " Folder")).Length)
        End Using
    End Sub

    <Fact>
    Public Sub FileTypeSplitTakesTheLastExtensionCaseSensitively()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a.tar.gz", "b.gz", "README", "c.JPG", "d.jpg")
            P.Choose(Folder)
            P.Split(P.Form.tbpByFileType)
            Dim Placed = Program.Placed(Folder)
            ' Only the last extension counts, so a.tar.gz joins b.gz; README has none and goes to
            ' " Folder"; .JPG and .jpg stay apart, giving four folders.
            Assert.Equal({".gz Folder", ".gz Folder", " Folder", ".JPG Folder", ".jpg Folder"},
                         {Placed("a.tar.gz"), Placed("b.gz"), Placed("README"), Placed("c.JPG"), Placed("d.jpg")})
            Assert.Contains("> Finished. Number of folders created was 4.", P.Log)
        End Using
    End Sub

    <Fact>
    Public Sub FileGroupTakesTheFirstMatchingGroupIgnoringCaseAndCountsTheUnknown()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a.ogx", "b.JPG", "c", "d.tar.gz")
            P.Choose(Folder)
            P.Split(P.Form.tbpByFileGroup)
            Dim Placed = Program.Placed(Folder)
            ' Groups match ignoring case, so b.JPG is an image; a.ogx lands in the first group
            ' that matches it; c has no extension and is the one unknown file; d.tar.gz is judged
            ' by gz.
            Assert.Equal({"Web, Coding, and Programs Folder", "Images Folder", "Miscellaneous Folder", "Archives and Disc Images Folder"},
                         {Placed("a.ogx"), Placed("b.JPG"), Placed("c"), Placed("d.tar.gz")})
            Assert.True(P.IsRed("While moving files, Folder Axe came across 1 file(s) with file types it didn't recognize."))
        End Using
    End Sub

    <Fact>
    Public Sub FailedFolderCreationStopsTheSplitWithRedErrors()
        Using P As New Program()
            ' A file named Miscellaneous Folder, having no extension, belongs to that group, and
            ' its own name blocks creating that folder.
            Dim Folder = P.MakeFolder("Miscellaneous Folder")
            P.Choose(Folder)
            P.Split(P.Form.tbpByFileGroup)
            Assert.True(P.IsRed("Error creating folders. Please see below for more information."))
            Assert.DoesNotContain("> Finished. Number of folders created", P.Log)
            Assert.Equal("", Program.Placed(Folder)("Miscellaneous Folder"))
            ' The error is red, no finish line is logged, the file stays at the top, and the path
            ' is kept.
            Assert.Equal(Folder, P.Run(Function() P.Form.txtFolderPath.Text))
            ' With one file per folder, creating Folder 1 collides with the file of that name, and
            ' the log ends with the contact line.
            Folder = P.MakeFolder("Folder 1", "a")
            P.Choose(Folder)
            P.Split(P.Form.tbpByAmount, Sub() P.Form.ByAtxtNumFiles.Text = "1")
            Assert.EndsWith("paste it into the contact form on http://downloads.example.", P.Log)
            Assert.Equal(Folder, P.Run(Function() P.Form.txtFolderPath.Text))
        End Using
    End Sub
End Class
