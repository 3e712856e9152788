'One test for each job of ../shared/jobs.md, through the program's own start, controls and handlers.
Public Class JobTests

    ''' <summary>
    ''' With no argument the helper deletes the versions file, so the download gets a 404 and the
    ''' start goes on past a failed check.
    ''' </summary>
    <Fact>
    Public Sub StartOpensTheMainWindowAndLogsTheStart()
        Using P As New Program()
            ' Each log line is written after a line break with a "> " prefix, which is why the
            ' expected start text begins with vbNewLine.
            Assert.StartsWith(vbNewLine & "> Folder Axe - 3.0 Started", P.Log)
            ' The tab texts are compared in their order on tbcSplitType, with Start first.
            Assert.Equal({"Start", "By Amount", "By Size", "By Name", "By File Type", "By File Group"},
                         P.Run(Function() P.Form.tbcSplitType.TabPages.Cast(Of TabPage).Select(Function(T) T.Text).ToArray()))
        End Using
    End Sub

    <Fact>
    Public Sub VersionCheckFindsTheNewestVersionAndLeavesNoCopy()
        ' The helper writes this exact text as the first line of program_versions.txt; it matches
        ' the running version, so no dialog opens.
        Using P As New Program("Folder Axe - 3.0")
            Assert.EndsWith("> You have the newest version of Folder Axe.", P.Log)
            Assert.True(P.Run(Function() P.Form.Enabled))
            ' The downloaded copy of the versions file must be gone from the program's folder once
            ' the check ends.
            Assert.False(File.Exists(Path.Combine(Application.StartupPath, "program_versions.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub NewVersionDialogShowsBothVersionsAndItsLinkOpensThePage()
        ' A first line that differs from the running version makes the program report a new
        ' version and open New_Version.
        Using P As New Program("Folder Axe - 3.1")
            Assert.EndsWith("> New version available!", P.Log)
            ' The main window stays disabled for as long as the dialog is open.
            Assert.False(P.Run(Function() P.Form.Enabled))
            ' Single also proves that exactly one New_Version window is open.
            Dim Dialog = P.Run(Function() Application.OpenForms.OfType(Of Folder_Axe.New_Version).Single())
            Assert.Equal("Current Version: Folder Axe - 3.0", P.Run(Function() Dialog.lblCurrVer.Text))
            Assert.Equal("Newest Version: Folder Axe - 3.1", P.Run(Function() Dialog.lblNewVer.Text))
            ' ClickLink raises the label's own LinkClicked event for its first link, the same path
            ' a mouse click takes.
            P.Run(Sub() Program.ClickLink(Dialog.llblFAPage, New LinkLabelLinkClickedEventArgs(Dialog.llblFAPage.Links(0))))
            Assert.Equal({"http://folderaxeapps.example/folder-axe.html"}, P.Browsed())
            ' Following the link closes and disposes the dialog and enables the main window again.
            Assert.True(P.Run(Function() Dialog.IsDisposed AndAlso P.Form.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub FolderDialogLoadsTheChosenFolder()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a.txt", "b.txt")
            ' Setting FBD.SelectedPath first makes the dialog open on the test folder, so pressing
            ' OK picks it.
            P.Run(Sub() P.Form.FBD.SelectedPath = Folder)
            ' The click is posted without waiting because it opens a modal dialog; Run would block
            ' on EndInvoke until that dialog closed.
            P.Form.BeginInvoke(Sub() P.Form.btnSelectFolder.PerformClick())
            ' The test holds no reference to the dialog's form, so every open form is searched for
            ' a visible button labelled OK.
            Dim Ok As Func(Of Button) = Function() Application.OpenForms.Cast(Of Form).SelectMany(Function(F) F.Controls.OfType(Of Button)).FirstOrDefault(Function(B) B.Text = "OK" AndAlso B.Visible)
            P.WaitFor(Function() Ok() IsNot Nothing)
            P.Run(Sub() Ok().PerformClick())
            ' The path box is filled only after the modal dialog returns, so the test polls for
            ' it.
            P.WaitFor(Function() P.Form.txtFolderPath.Text = Folder)
            Assert.True(P.Run(Function() P.Form.tbcSplitType.Enabled))
            ' MakeFolder writes one byte per file, so two files give a size of 2.
            Assert.EndsWith("> The specified folder has 2 files and its size (in bytes) is 2.", P.Log)
        End Using
    End Sub

    <Fact>
    Public Sub PastedFolderPathIsLoaded()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a.txt", "b.txt", "c.txt")
            ' Choose copies the path to the clipboard and presses Paste on the program's thread.
            P.Choose(Folder)
            Assert.Equal(Folder, P.Run(Function() P.Form.txtFolderPath.Text))
            Assert.True(P.Run(Function() P.Form.tbcSplitType.Enabled))
            ' Three one-byte files give 3 files and 3 bytes.
            Assert.EndsWith("> The specified folder has 3 files and its size (in bytes) is 3.", P.Log)
        End Using
    End Sub

    <Fact>
    Public Sub PickingATabExplainsTheSplitType()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a.txt")
            ' The only file is made 1536 bytes, which is 1536 / 1024 = 1.5 KB in the warning
            ' checked below.
            Program.ListOrder(Folder, 1536)
            P.Choose(Folder)
            P.Run(Sub() P.Form.tbcSplitType.SelectedTab = P.Form.tbpBySize)
            Assert.Equal("When split, resulting folders will be limited to the specified size.", P.Run(Function() P.Form.lblSTInfo.Text))
            ' The base name box holds Folder, the word that the splits in these tests put into
            ' their folder names.
            Assert.Equal("Folder", P.Run(Function() P.Form.txtFNames.Text))
            ' The warning names the largest file so that the user can keep the size limit above
            ' it.
            Assert.StartsWith("Please be advised: The largest file in the directory you have selected is 1.5 KB", P.Run(Function() P.Form.BySlblLowestSize.Text))
            P.Run(Sub() P.Form.tbcSplitType.SelectedTab = P.Form.tbpByFileGroup)
            Assert.Equal("Files will be split into one of seven different file groups.", P.Run(Function() P.Form.lblSTInfo.Text))
        End Using
    End Sub

    ''' <summary>
    ''' Four 300-byte files split by size show that the limit is read in the unit shown on the
    ''' button.
    ''' </summary>
    <Fact>
    Public Sub UnitButtonCyclesAndItsMultiplierFollows()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a", "b", "c", "d")
            Dim Order = Program.ListOrder(Folder, 300, 300, 300, 300)
            P.Choose(Folder)
            ' Picking the tab and clicking in one Run keeps both steps on the program's thread and
            ' in that order.
            P.Run(Sub()
                      P.Form.tbcSplitType.SelectedTab = P.Form.tbpBySize
                      P.Form.BySbtnUnit.PerformClick()
                  End Sub)
            Assert.Equal("GB", P.Run(Function() P.Form.BySbtnUnit.Text))
            P.Run(Sub() P.Form.BySbtnUnit.PerformClick())
            Assert.Equal("KB", P.Run(Function() P.Form.BySbtnUnit.Text))
            ' A 1 KB limit is 1024 bytes; in Normal mode the running totals 300, 600 and 900 stay
            ' below it, while a fourth file would make 1200, so it opens Folder 00002.
            P.Split(P.Form.tbpBySize, Sub() P.Form.ByStxtSize.Text = "1")
            Assert.Equal({"Folder 00001", "Folder 00001", "Folder 00001", "Folder 00002"}, Order.Select(Function(F) Program.Placed(Folder)(F)))

            ' A fresh folder with two 1000-byte files; the finished split cleared the form, so a
            ' folder must be chosen again.
            Folder = P.MakeFolder("a", "b")
            Program.ListOrder(Folder, 1000, 1000)
            P.Choose(Folder)
            P.Run(Sub()
                      P.Form.tbcSplitType.SelectedTab = P.Form.tbpBySize
                      P.Form.BySbtnUnit.PerformClick()
                  End Sub)
            ' One more click after KB shows MB.
            Assert.Equal("MB", P.Run(Function() P.Form.BySbtnUnit.Text))
            P.Split(P.Form.tbpBySize, Sub() P.Form.ByStxtSize.Text = "1")
            ' Under 1 MB (1048576 bytes) both files, 2000 bytes in all, fit in one folder, so the
            ' multiplier follows the unit now shown.
            Assert.Equal({"Folder 00001"}, Program.Placed(Folder).Values.Distinct())
        End Using
    End Sub

    ''' <summary>
    ''' Compact mode places each file in the first folder with room, starting from the folder count
    ''' estimated as the ceiling of total size over the limit.
    ''' </summary>
    <Fact>
    Public Sub CompactSortModeFillsCeilingManyFoldersFirstFit()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a", "b", "c")
            Dim Order = Program.ListOrder(Folder, 600 * 1024, 500 * 1024, 300 * 1024)
            P.Choose(Folder)
            P.Split(P.Form.tbpBySize, Sub()
                                          P.Form.BySradCompact.PerformClick()
                                          P.Form.ByStxtSize.Text = "1"
                                      End Sub)
            Assert.Contains("> Sort Mode: Compact.", P.Log)
            ' Against 1024 KB: a (600) goes to Folder 1, b (500) would make 1100 there so goes to
            ' Folder 2, and c (300) fits back into Folder 1 at 900; Compact names carry no zero
            ' padding.
            Assert.Equal({"Folder 1", "Folder 2", "Folder 1"}, Order.Select(Function(F) Program.Placed(Folder)(F)))
        End Using
    End Sub

    <Fact>
    Public Sub NormalSortModeOpensANewFolderWhenTheNextFileWouldReachTheLimit()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a", "b", "c")
            Dim Order = Program.ListOrder(Folder, 600 * 1024, 500 * 1024, 300 * 1024)
            P.Choose(Folder)
            P.Split(P.Form.tbpBySize, Sub() P.Form.ByStxtSize.Text = "1")
            Assert.Contains("> Sort Mode: Normal.", P.Log)
            ' Normal mode never goes back: 600 + 500 = 1100 reaches the limit, so b opens Folder
            ' 00002, and c joins it at 800 KB instead of returning to Folder 00001.
            Assert.Equal({"Folder 00001", "Folder 00002", "Folder 00002"}, Order.Select(Function(F) Program.Placed(Folder)(F)))
        End Using
    End Sub

    ''' <summary>
    ''' Ten one-byte files at three per folder need four folders, the last one holding a single
    ''' file.
    ''' </summary>
    <Fact>
    Public Sub AmountSplitFillsFoldersInListOrderAndClearsTheForm()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a", "b", "c", "d", "e", "f", "g", "h", "i", "j")
            Dim Order = Program.ListOrder(Folder, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
            P.Choose(Folder)
            P.Split(P.Form.tbpByAmount, Sub() P.Form.ByAtxtNumFiles.Text = "3")
            Assert.Equal(Order.Select(Function(F, I) "Folder " & (I \ 3 + 1)), Order.Select(Function(F) Program.Placed(Folder)(F)))
            ' A finished split resets the form: an empty path, the Start tab and the start
            ' message.
            Assert.Equal("", P.Run(Function() P.Form.txtFolderPath.Text))
            Assert.Same(P.Form.tbpStart, P.Run(Function() P.Form.tbcSplitType.SelectedTab))
            Assert.Equal("You may select a split type after you choose a folder", P.Run(Function() P.Form.lblStartMsg.Text))
        End Using
    End Sub

    <Fact>
    Public Sub NameSplitGroupsByUpperCasedPrefix()
        Using P As New Program()
            Dim Folder = P.MakeFolder("readme.txt", "README.md", "ab", "Zeta.txt")
            P.Choose(Folder)
            P.Split(P.Form.tbpByName, Sub() P.Form.ByNtxtNumChars.Text = "3")
            Dim Placed = Program.Placed(Folder)
            ' The first three characters are upper-cased, so readme.txt and README.md share REA
            ' Folder, and ab, shorter than three, gives AB Folder; three folders in all.
            Assert.Equal({"REA Folder", "REA Folder", "AB Folder", "ZET Folder"}, {Placed("readme.txt"), Placed("README.md"), Placed("ab"), Placed("Zeta.txt")})
            Assert.Contains("> Finished. Number of folders created was 3.", P.Log)
        End Using
    End Sub

    <Fact>
    Public Sub FileTypeSplitMakesAFolderPerExtension()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a.txt", "b.txt", "c.jpg")
            P.Choose(Folder)
            P.Split(P.Form.tbpByFileType)
            Dim Placed = Program.Placed(Folder)
            ' Each folder is named after the extension with its dot, so both .txt files share one
            ' folder.
            Assert.Equal({".txt Folder", ".txt Folder", ".jpg Folder"}, {Placed("a.txt"), Placed("b.txt"), Placed("c.jpg")})
        End Using
    End Sub

    ''' <summary>
    ''' One file for each of the seven groups; g.xyz matches none of them and goes to Miscellaneous.
    ''' </summary>
    <Fact>
    Public Sub FileGroupSplitSortsIntoTheSevenGroupsAndCountsTheUnknown()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a.zip", "b.pdf", "c.vb", "d.png", "e.mkv", "f.mp3", "g.xyz")
            P.Choose(Folder)
            P.Split(P.Form.tbpByFileGroup)
            Dim Placed = Program.Placed(Folder)
            Assert.Equal({"Archives and Disc Images Folder", "Documents Folder", "Web, Coding, and Programs Folder", "Images Folder",
                          "Videos and Subtitles Folder", "Audio Folder", "Miscellaneous Folder"},
                         {Placed("a.zip"), Placed("b.pdf"), Placed("c.vb"), Placed("d.png"), Placed("e.mkv"), Placed("f.mp3"), Placed("g.xyz")})
            ' Only the unrecognised file is counted, and the warning about it is shown in red.
            Assert.True(P.IsRed("While moving files, Folder Axe came across 1 file(s) with file types it didn't recognize."))
        End Using
    End Sub

    ''' <summary>
    ''' Every attempt below is refused, and the single file stays at the top of the folder
    ''' throughout.
    ''' </summary>
    <Fact>
    Public Sub BadSplitInputIsRefusedAndNothingMoves()
        Using P As New Program()
            Dim Folder = P.MakeFolder("big")
            ' The only file becomes 600000 bytes, the largest file that each size limit below is
            ' compared against.
            Program.ListOrder(Folder, 600000)
            P.Choose(Folder)
            ' Refused splits with the given tab and options, then checks the red error, a log
            ' ending with that error and the retry line, the retry line in red, and that big was
            ' not moved.
            Dim Refused = Sub(Tab As TabPage, Fill As Action, Message As String)
                              P.Split(Tab, Fill)
                              Assert.True(P.IsRed(Message), Message)
                              Assert.EndsWith(Message & vbNewLine & "> Please check the information you supplied and try again.", P.Log)
                              Assert.True(P.IsRed("Please check the information you supplied and try again."))
                              Assert.Equal("", Program.Placed(Folder)("big"))
                          End Sub
            Const TooSmall As String = "Error: The value for the size limit you entered is too small. Make sure it isn't lower than the size of your largest file."
            ' On the Start tab no split type is chosen, so the needed information is missing.
            Refused(P.Form.tbpStart, Nothing, "Error: Needed information is missing.")
            Refused(P.Form.tbpByAmount, Sub() P.Form.ByAtxtNumFiles.Text = "0", "Error: The value for ""Number of files per folder"" must be greater than zero.")
            Refused(P.Form.tbpBySize, Sub() P.Form.ByStxtSize.Text = "-1", "Error: The value for each folder's size limit must be greater than one.")
            Refused(P.Form.tbpBySize, Sub() P.Form.ByStxtSize.Text = "0.5", TooSmall & " (See the red text)")
            ' 600000 bytes is about 0.5722 MB, so 0.572 falls just short of the largest file and
            ' is refused just like 0.5.
            Refused(P.Form.tbpBySize, Sub() P.Form.ByStxtSize.Text = "0.572", TooSmall & " (See the red text)")
            ' One click shows GB; 0.0005 GB is about 536871 bytes, still below 600000.
            Refused(P.Form.tbpBySize, Sub()
                                          P.Form.BySbtnUnit.PerformClick()
                                          P.Form.ByStxtSize.Text = "0.0005"
                                      End Sub, TooSmall & " (See the red text)")
            Assert.Equal("GB", P.Run(Function() P.Form.BySbtnUnit.Text))
            ' The next click shows KB; 500 KB is 512000 bytes, too small, and this message points
            ' to the blue text instead of the red.
            Refused(P.Form.tbpBySize, Sub()
                                          P.Form.BySbtnUnit.PerformClick()
                                          P.Form.ByStxtSize.Text = "500"
                                      End Sub, TooSmall & " (See the blue text)")
            ' The number of characters must be whole, so 2.5 is refused.
            Refused(P.Form.tbpByName, Sub() P.Form.ByNtxtNumChars.Text = "2.5", "Error: Number must be an integer.")
        End Using
    End Sub

    <Fact>
    Public Sub FailedMoveStopsTheSplitWithRedErrors()
        Using P As New Program()
            Dim Folder = P.MakeFolder("a.txt")
            ' A file already named a.txt inside Folder 1 makes moving a.txt into that folder fail.
            Directory.CreateDirectory(Path.Combine(Folder, "Folder 1"))
            File.WriteAllText(Path.Combine(Folder, "Folder 1", "a.txt"), "already here")
            P.Choose(Folder)
            P.Split(P.Form.tbpByAmount, Sub() P.Form.ByAtxtNumFiles.Text = "1")
            Assert.True(P.IsRed("Error moving files. Please see below for more information."))
            Assert.True(P.IsRed("please copy this whole log, and paste it into the contact form on http://downloads.example."))
            Assert.DoesNotContain("Finished moving files.", P.Log)
            ' The file stays in place and the path is kept, unlike after a finished split.
            Assert.True(File.Exists(Path.Combine(Folder, "a.txt")))
            Assert.Equal(Folder, P.Run(Function() P.Form.txtFolderPath.Text))
        End Using
    End Sub

    <Fact>
    Public Sub LogTurnsErrorLinesRedAloneAndOpensItsLinks()
        Using P As New Program()
            P.Run(Sub()
                      P.Form.LogWrite("Checking.")
                      ' Passing True colours only this line red; the lines before and after it
                      ' keep the normal colour.
                      P.Form.LogWrite("Something failed.", True)
                      P.Form.LogWrite("Carrying on.")
                  End Sub)
            Assert.True(P.IsRed("Something failed."))
            Assert.False(P.IsRed("Checking."))
            Assert.False(P.IsRed("Carrying on."))
            ' A link clicked in the log opens through the same browser record as the help links.
            P.Run(Sub() Program.ClickLink(P.Form.rtxtLog, New LinkClickedEventArgs("http://downloads.example/")))
            Assert.Equal({"http://downloads.example/"}, P.Browsed())
        End Using
    End Sub

    <Fact>
    Public Sub HelpLinksOpenTheirPages()
        Using P As New Program()
            P.Run(Sub()
                      Program.ClickLink(P.Form.BySllblSortHelp, New LinkLabelLinkClickedEventArgs(P.Form.BySllblSortHelp.Links(0)))
                      Program.ClickLink(P.Form.ByFGllblFileGroups, New LinkLabelLinkClickedEventArgs(P.Form.ByFGllblFileGroups.Links(0)))
                  End Sub)
            ' Browsed(2) waits for both URLs, and sorting them keeps the check independent of
            ' which launch was recorded first.
            Assert.Equal({"http://downloads.example/file-groups.html/", "http://downloads.example/sorting-mode-explanation.html/"}, P.Browsed(2).OrderBy(Function(U) U))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowEndsTheProgram()
        ' No Using block here, because Dispose would close the form again; closing it must end the
        ' program by itself.
        Dim P As New Program()
        P.Run(Sub() P.Form.Close())
        ' The thread running the entry point must finish within ten seconds of the close.
        Assert.True(P.MainThread.Join(10000))
    End Sub
End Class
