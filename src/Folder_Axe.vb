Imports System.IO

Public Class Folder_Axe

    Dim FPath As String     'The path of the folder being processed.
    Dim FileNum As Integer  'The total number of files in the folder that's being processed.
    Dim FoldSize As Long    'The size in bytes of the folder that's being processed.
    Public Ver As String = "Folder Axe - 3.0"   'The current version of Folder Axe
    Public NewVer As String                     'The latest version of Folder Axe (by the online program_versions.txt file)
    Dim VerIndex As Integer = 0                 'Line number in program_versions.txt that has the latest version, for comparison against Ver.

    Dim MastNumFToCreate As Integer             'The final number of folders to create in the date-time that the button is clicked. 
    Dim SplitType As String                     'The current split type
    Dim FileList As New List(Of String)         'The list of files being processed by location.
    ''' <summary>
    ''' Kept index-aligned with FileList: FileSize(i) is the length of FileList(i), and every split
    ''' reads both lists with the same index.
    ''' </summary>
    Dim FileSize As New List(Of Long)           'A list of the sizes of each file in FileList
    Dim CreatedFolders As New List(Of String)   'The list of folders being created by location, can be selected by index to find a certain folder

    Dim SizeCount As Long                       'The total size of the files added in any folder (Does not equal the size of the folder)

    'By Amount specific variables
    Dim ByANumOfFiles As Integer                'The amount of files for any one folder (SPLIT BY AMOUNT)

    'By Size specific variables
    Dim BySUnit As String = "MB"                'The current unit of measurement for Size split
    ''' <summary>
    ''' This is 1024 * 1024, matching the button's starting text "MB". Example: 2 MB is 2,097,152
    ''' bytes.
    ''' </summary>
    Dim BySSizeMult As Integer = 1048576        'The number needed to multiply BySSize (in MB) by to get its size in bytes
    Dim BySSize As Long                         'The maximum size allowed for any one folder (SPLIT BY SIZE)
    Dim BySMinSize As Long                      'The minimum value you can enter for BySSize (In bytes)
    Dim BySMinSizeText As String                'The min value you can enter in KB, MB, and GB for BySSize
    Dim BySSortMode As String = "Normal"        'Sort Mode (SPLIT BY SIZE)

    'By Name Specific variables
    Dim ByNNumChars As Integer                  'The number of characters in each file name being considered

    'By File Group Specific variables
    Dim ByFG_ADI() As String = {".7z", ".ace", ".alz", ".arc", ".cab", ".gzip", ".gz", ".jar", ".lha", ".lzh", ".lzo",
                                ".lzma", ".pak", ".par", ".par2", ".rar", ".tar", ".tar.gz", ".tgz", ".tb", ".uha",
                                ".zoo", ".zip", ".iso", ".mdx", ".mds", ".bza", ".bz2"}

    Dim ByFG_Docs() As String = {".pub", ".csv", ".doc", ".docx", ".pptx", ".ppt", ".xls", ".xlsx", ".docm", ".dotx", ".dotm",
                                ".xlsm", ".xltx", ".ppsx", ".pptm", ".pdf", ".rtf", ".txt", ".wps", ".xps", ".prn", ".one",
                                ".chm", ".nfo", ".ini", ".log", ".odc", ".obx", ".odm", ".odp", ".ods", ".odt", ".oos",
                                ".otc", ".otf", ".otg", ".oth", ".otp", ".ots", ".ott", ".prt", ".sdc", ".sdd", ".xlc", ".xlw",
                                ".readme", ".rtl", ".text", ".tsv"}

    Dim ByFG_WCP() As String = {".htm", ".html", ".xml", ".mht", ".mhtml", ".vb", ".css", ".js",
                                ".sln", ".suo", ".docstates", ".resx", ".vbproj", ".myapp", ".pdb", ".frm",
                                ".dll", ".exe", ".swf", ".vbp", ".vbd", ".vcp", ".vcproj", ".vcxproj", ".vdproj",
                                ".vip", ".vmx", ".vup", ".asp", ".htmls", ".md5", ".vsmproj", ".xhtm", ".actionscript",
                                ".actproj", ".asax", ".asm", ".bat", ".bin", ".bsc", ".c", ".c#", ".C++", ".C--",
                                ".cb", ".cba", ".cbl", ".cc", ".cfo", ".cgi", ".cls", ".clw", ".clss", ".cob",
                                ".config", ".cpp", ".py", ".cs", ".csattr", ".csgrad", ".csproj", ".csx", ".csview",
                                ".ctl", ".cxx", ".datasource", ".db", ".db2", ".dbml", ".dbp", ".dbproj", ".dd", ".dgml",
                                ".dht", ".dhtml", ".dlg", ".dob", ".dso", ".dsp", ".dwt", ".fs", ".fsi", ".fsproj", ".fsscript",
                                ".fsx", ".gbl", ".gml", ".h", ".h++", ".h--", ".hh", ".hpp", ".hxx", ".htc", ".i", ".idb", ".idl",
                                ".inc", ".iss", ".jav", ".java", ".jad", ".jse", ".jsf", ".jsfl", ".jsm", ".json", ".jsp", ".jss",
                                ".jst", ".jsx", ".key", ".l", ".lisp", ".mak", ".make", ".mdp", ".mk", ".msi", ".obj", ".odh",
                                ".ogx", ".pcd", ".pch", ".php", ".pl", ".prj", ".pyc", ".rb", ".rbw", ".rc", ".rc2", ".res",
                                ".resources", ".snippet", ".vba", ".vbe", ".vbg", ".vbs", ".wml", ".xul", ".aspx", ".vbs"}

    Dim ByFG_Img() As String = {".png", ".jpg", ".jpeg", ".xcf", ".bmp", ".apng", ".raw", ".bmpp", ".bmz", ".cam", ".cdr", ".cpd",
                                ".dcm", ".dcr", ".dib", ".djvu", ".exf", ".exif", ".exr", ".gif", ".gfx", ".giff", ".ico", ".icon",
                                ".iff", ".img", ".image", ".ink", ".jff", ".jif", ".jiff", ".jng", ".jp2", ".jpe", ".jpg2", ".jpm",
                                ".jtif", ".kodak", ".paint", ".pbm", ".pic", ".pix", ".pps", ".psd", ".tif", ".tiff", ".wmp", ".xpng",
                                ".crw", ".acr", ".ima", ".icl", ".ppm"}

    Dim ByFG_VS() As String = {".avi", ".mpg", ".vob", ".mp4", ".m2ts", ".mov", ".flv", ".3gp", ".3g2", ".mkv", ".3gpp", ".3gpp2",
                                ".3gp2", ".3p2", ".amv", ".asx", ".avc", ".avf", ".bsf", ".divx", ".xvid", ".dlx", ".dpg", ".dv",
                                ".dvr", ".dvx", ".f4v", ".h264", ".hdmov", ".lsf", ".m1v", ".m2v", ".m2t", ".m4e", ".m4v", ".mjpeg",
                                ".mjpg", ".mjp2", ".mks", ".sub", ".srt", ".mk3d", ".movie", ".mp2v", ".mp4v", ".mpe", ".mpeg",
                                ".mpeg1", ".mpeg2", ".mpeg4", ".mpg2", ".mpg4", ".mpv", ".mpv2", ".mt2s", ".mtv", ".mv4", ".ogm",
                                ".ogv", ".ogx", ".qt", ".qtc", ".qtm", ".rm", ".rmd", ".rf", ".rmf", ".rmvb", ".rts", ".rv", ".rvx",
                                ".vcd", ".vid", ".webm", ".wm", ".wmv", ".xwmv"}

    Dim ByFG_Aud() As String = {".aac", ".aaf", ".ac3", ".acd", ".adts", ".aif", ".aifc", ".aiff", ".aifr", ".alac", ".asf", ".au",
                                ".auf", ".aud", ".avr", ".cda", ".cdda", ".daap", ".dts", ".fla", ".flac", ".itl", ".m1a", ".m2a",
                                ".m4a", ".mka", ".mp2", ".mp1", ".mp2a", ".mp3", ".mp4a", ".mp4b", ".mpa", ".mpa2", ".oga", ".ogg",
                                ".pac", ".ra", ".rawa", ".rma", ".snd", ".vox", ".wav", ".wave", ".wma", ".midi", ".mid", ".ape"}

    'What to run once the form has been shown. 
    Private Sub Folder_Axe_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LogWrite(Ver & " Started - http://downloads.example/")
        CheckVersion()
    End Sub

    'Writes a line to the log and scrolls to the end.
    Public Sub LogWrite(ByVal Line As String, Optional ByVal ErrorLine As Boolean = False)
        'First, write the line
        rtxtLog.AppendText(vbNewLine & "> " & Line)
        If ErrorLine = True Then
            ' Searching in reverse finds the copy that was just appended rather than an earlier
            ' identical line. Select marks that text, so only it turns red and becomes protected.
            rtxtLog.Select(rtxtLog.Find(Line, RichTextBoxFinds.Reverse), Line.Length)
            rtxtLog.SelectionColor = Color.Red
            rtxtLog.SelectionProtected = True
        End If
        'Now scroll down to the end, where the next line starts unprotected, in the log's own colour.
        rtxtLog.SelectionStart = rtxtLog.Text.Length
        rtxtLog.SelectionProtected = False
        rtxtLog.SelectionColor = rtxtLog.ForeColor
    End Sub

    Public Sub CheckVersion()
        Dim FileLoc As String = Application.StartupPath & "\program_versions.txt"
        Dim VersionList() As String

        'Check for new version
        LogWrite("Checking for new version...")
        Try
            ' DownloadFile with two arguments doesn't overwrite an existing file, so a copy left
            ' at FileLoc would make every later check fail. The copy is deleted here on failure
            ' and again after reading.
            My.Computer.Network.DownloadFile("http://downloads.example/uploads/program_versions.txt", FileLoc)
        Catch ex As Exception
            LogWrite("Error: Could not connect to internet to check for new version.")
            LogWrite("If you are connected to the internet, please be sure any firewall you are running is allowing Folder Axe to connect to the internet.")
            LogWrite("If all else fails, you may check for a new version manually by going to http://downloads.example/folder-axe.html")
            If File.Exists(FileLoc) Then
                File.Delete(FileLoc)
            End If
            Exit Sub
        End Try
        VersionList = File.ReadAllLines(FileLoc)
        If File.Exists(FileLoc) Then
            File.Delete(FileLoc)
        End If

        ' VerIndex is 0, so only the first line of the downloaded file is compared.
        NewVer = VersionList(VerIndex)
        ' Equals is exact and case-sensitive, so any difference from Ver, newer or not, is
        ' reported as a new version.
        Select Case NewVer.Equals(Ver)
            Case True
                LogWrite("You have the newest version of Folder Axe.")
            Case False
                LogWrite("New version available!")
                Me.Enabled = False
                New_Version.Show()
        End Select
    End Sub

    'When a link in the log is clicked...
    Private Sub rtxtLog_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles rtxtLog.LinkClicked
        Process.Start(e.LinkText)
    End Sub

    'When the link to the sorting mode help is clicked, open the help page.
    Private Sub BySllblSortHelp_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles BySllblSortHelp.LinkClicked
        Process.Start("http://downloads.example/sorting-mode-explanation.html/")
    End Sub

    'When the link to the File Group help is clicked, open the help page.
    Private Sub ByFGllblFileGroups_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles ByFGllblFileGroups.LinkClicked
        Process.Start("http://downloads.example/file-groups.html/")
    End Sub

    'When btnSelectFolder is clicked... (Self explanatory)
    Private Sub btnSelectFolder_Click(sender As Object, e As EventArgs) Handles btnSelectFolder.Click
        FBD.ShowDialog()
        ' Comparing with Nothing treats it as an empty string, so only an empty SelectedPath
        ' exits. After a cancel, the previously chosen folder is loaded again.
        If FBD.SelectedPath = Nothing Then Exit Sub
        FPath = FBD.SelectedPath
        txtFolderPath.Text = FPath
        ' ClearInfo must run before GetInfo, because GetInfo appends to FileList and FileSize
        ' rather than replacing them.
        ClearInfo()
        tbcSplitType.Enabled = True
        GetInfo(FPath)
    End Sub

    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click
        Dim CBPath As String
        If My.Computer.Clipboard.ContainsText Then
            CBPath = My.Computer.Clipboard.GetText
        End If

        LogWrite("Checking if path is valid.")
        ' When the clipboard holds no text, CBPath stays Nothing and this check fails, so the
        ' error line is logged.
        If My.Computer.FileSystem.DirectoryExists(CBPath) Then
            LogWrite("Path is valid.")
            FPath = CBPath
            txtFolderPath.Text = FPath
            ClearInfo()
            tbcSplitType.Enabled = True
            GetInfo(FPath)
        Else
            LogWrite("Text in clipboard is not a valid folder path.", True)
        End If
    End Sub

    'Used to clear all information and return to the original state of the form to allow the selection of a new folder to split.
    Public Sub ClearInfo()
        'Variables
        FileNum = Nothing
        ' Setting numeric fields to Nothing sets them to 0.
        FoldSize = Nothing
        MastNumFToCreate = Nothing
        FileList.Clear()
        FileSize.Clear()
        ' CreatedFolders must be empty before any split, since Compact mode and By Name index it
        ' from 0.
        CreatedFolders.Clear()
        ByANumOfFiles = Nothing
        BySSize = Nothing
        SplitType = Nothing
        BySMinSize = Nothing
        BySMinSizeText = Nothing
        ' This is reset together with BySradNormal.Checked below, so the mode and the radio
        ' buttons agree.
        BySSortMode = "Normal"
        ByNNumChars = Nothing
        'Controls
        ByAtxtNumFiles.Text = Nothing
        ByStxtSize.Text = Nothing
        BySlblLowestSize.Text = Nothing
        BySradNormal.Checked = True
        ByNtxtNumChars.Text = "1"
        lblStartMsg.Text = "Please select a split type"
        tbcSplitType.SelectTab(0)

    End Sub

    Public Sub GetInfo(ByVal Path As String)
        'Gets needed information when a folder is selected.
        'This function is called when an existing folder is selected.
        LogWrite("Using: " & Path)
        LogWrite("Obtaining needed information about " & "specified folder, this may take a while depending on folder size.")
        ' GetFiles given only a path lists the top level only, so subfolders and their contents
        ' are never counted or moved, including folders made by an earlier split.
        For Each FO As String In My.Computer.FileSystem.GetFiles(Path)
            Dim FInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(FO)
            FileList.Add(FInfo.FullName) 'Creates a list of all files in the specified folder
            FileSize.Add(FInfo.Length)
        Next
        FileNum = FileList.Count 'Number of total files occuring through 
        FoldSize = FileSize.Sum() 'Size (in bytes) of specified folder
        'Gets the size of the largest file in the folder. This is to prevent the user from selecting a number
        'that could trigger an infinite creation of folders due to the size of the given file greater than
        'the size limit. Error may also occur due to null error.
        Try
            ' Max throws on an empty list. The Catch leaves BySMinSize at 0 from ClearInfo, so any
            ' positive limit passes Data.
            BySMinSize = FileSize.Max()
        Catch ex As Exception
        End Try
        ' Example: a largest file of 1,572,864 bytes reads as 1536 KB, 1.5 MB or 0.001 GB after
        ' rounding to three places.
        BySMinSizeText = "Please be advised: The largest file in the directory you have selected is " & Math.Round((BySMinSize / 1024), 3) & " KB" & vbCrLf &
            "Due to this, please do not enter a number less than " & Math.Round((BySMinSize / 1024), 3) & " KB, " & Math.Round((BySMinSize / 1048576), 3) & " MB, or " &
            Math.Round((BySMinSize / 1073741824), 3) & " GB."

        LogWrite("Finished.")
        LogWrite("The specified folder has " & FileNum & " files and its size (in bytes) is " & FoldSize & ".")

    End Sub

    'Changes the number of files you want in each folder. 
    Private Sub tbcSplitType_Selected(sender As Object, e As TabControlEventArgs) Handles tbcSplitType.Selected
        ' The tab Tag strings must match the Case labels here, in ChangeSOText, in Data and in
        ' btnSplit_Click exactly.
        ChangeSOText(e.TabPage.Tag)
        ' Every tab change resets txtFNames to "Folder" below, so a custom name must be typed
        ' after the split type is chosen.
        txtFNames.Enabled = True

        Select Case e.TabPage.Tag
            Case "By Amount"
                SplitType = "By Amount"
                txtFNames.Text = "Folder"
            Case "By Size"
                SplitType = "By Size"
                ' ClearInfo blanks this label, so it is refilled from BySMinSizeText each time
                ' this tab is chosen.
                BySlblLowestSize.Text = BySMinSizeText
                txtFNames.Text = "Folder"
            Case "By Name"
                SplitType = "By Name"
                txtFNames.Text = "Folder"
            Case "By File Type"
                SplitType = "By File Type"
                txtFNames.Text = "Folder"
            Case "By File Group"
                SplitType = "By File Group"
                txtFNames.Text = "Folder"
        End Select

    End Sub

    'Changes the text of the label to right of "Split Type:" depending on what split type was selected. 
    Public Sub ChangeSOText(ByVal Line As String)
        Select Case Line
            Case "Start"
                lblSTInfo.Text = "(Click on a type to see information and options)"
            Case "By Amount"
                lblSTInfo.Text = "When split, resulting folders will be limited to the specified number of files."
            Case "By Size"
                lblSTInfo.Text = "When split, resulting folders will be limited to the specified size."
            Case "By Name"
                lblSTInfo.Text = "When split, folders will be created based on the first x number of characters in filenames."
            Case "By File Type"
                lblSTInfo.Text = "Files will be split into different folders based on their extensions."
            Case "By File Group"
                lblSTInfo.Text = "Files will be split into one of seven different file groups."
        End Select
    End Sub

    'Switchges between kB, mB and gB
    Private Sub BySbtnUnit_Click(sender As Object, e As EventArgs) Handles BySbtnUnit.Click
        ' This cycles KB, MB, GB and back to KB. The button text and BySSizeMult change together
        ' only here. ClearInfo resets neither, so the chosen unit carries over to the next folder.
        Select Case BySbtnUnit.Text
            Case "KB"
                BySbtnUnit.Text = "MB" 'Changes to MB
                BySSizeMult = 1048576
            Case "MB"
                BySbtnUnit.Text = "GB" 'Changes to GB
                BySSizeMult = 1073741824
            Case "GB"
                BySbtnUnit.Text = "KB" 'Changes to KB
                BySSizeMult = 1024
        End Select
    End Sub

    'The big fun.
    Private Sub btnSplit_Click(sender As Object, e As EventArgs) Handles btnSplit.Click
        LogWrite("Gathering Split Information...")

        ' Data both validates the input and stores the values the split routines read
        ' (ByANumOfFiles, BySSize, ByNNumChars), so it must run first. It returns 1 only when
        ' those values are usable.
        Select Case Data(SplitType)
            Case 1
                Select Case SplitType
                    Case "By Amount"
                        LogWrite("Split Type: By Amount.")
                        SplitByAmount()
                    Case "By Size"
                        LogWrite("Split Type: By Size.")
                        LogWrite("Sort Mode: " & BySSortMode & ".")
                        SplitBySize()
                    Case "By Name"
                        LogWrite("Split Type: By Name.")
                        SplitByName()
                    Case "By File Type"
                        LogWrite("Split Type: By File Type.")
                        SplitByFileType()
                    Case "By File Group"
                        LogWrite("Split Type: By File Group.")
                        SplitByFileGroup()
                End Select
            Case Else
                LogWrite("Please check the information you supplied and try again.", True)
        End Select
    End Sub

    Public Function Data(ByVal Type As String) As Integer
        Select Case Type
            Case "By Amount"
                ' Val reads the leading number and returns 0 for text without one. Assigning to an
                ' Integer rounds, so "3.7" gives 4 and "0.4" gives 0, which the check below
                ' rejects.
                ByANumOfFiles = Val(ByAtxtNumFiles.Text)
                If ByANumOfFiles <= 0 Then 'Checks to make sure there should be more than zero files per folder.
                    LogWrite("Error: The value for ""Number of files per folder"" must be greater than zero.", True)
                    Return 0
                End If
                Return 1
            Case "By Size"
                ' An empty box gives 0 from Val, so a missing limit is rejected here before the
                ' unit check.
                If Val(ByStxtSize.Text) <= 0 Then
                    LogWrite("Error: The value for each folder's size limit must be greater than one.", True)
                    Return 0
                End If

                Select Case BySbtnUnit.Text 'Sets the value of BySSize based on the chosen unit of measurement.
                    Case "KB"
                        ' The limit is checked in whole bytes, as BySSize holds it, against the largest
                        ' file, not against the figures of BySMinSizeText rounded to three places.
                        ' Example: a 1,049,000-byte file shows as 1024.414 KB and 1 MB. 1024.414 KB
                        ' makes 1,049,000 bytes and passes, but 1 MB is 1,048,576 and is refused.
                        If CLng(Val(ByStxtSize.Text) * BySSizeMult) < BySMinSize Then
                            LogWrite("Error: The value for the size limit you entered is too small. Make sure it isn't lower than the size of your largest file. (See the blue text)", True)
                            Return 0
                        End If
                        ' BySSizeMult, not the button text, decides the byte count, so the two
                        ' must stay in step. Example: 2.5 MB gives 2.5 * 1048576 = 2,621,440
                        ' bytes.
                        BySSize = Val(ByStxtSize.Text) * BySSizeMult
                        Return 1
                    Case "MB"
                        If CLng(Val(ByStxtSize.Text) * BySSizeMult) < BySMinSize Then
                            LogWrite("Error: The value for the size limit you entered is too small. Make sure it isn't lower than the size of your largest file. (See the red text)", True)
                            Return 0
                        End If
                        BySSize = Val(ByStxtSize.Text) * BySSizeMult
                        Return 1
                    Case "GB"
                        If CLng(Val(ByStxtSize.Text) * BySSizeMult) < BySMinSize Then
                            LogWrite("Error: The value for the size limit you entered is too small. Make sure it isn't lower than the size of your largest file. (See the red text)", True)
                            Return 0
                        End If
                        BySSize = Val(ByStxtSize.Text) * BySSizeMult
                        Return 1
                End Select

            Case "By Name"
                ' Val returns a Double, so Mod 1 leaves the fractional part: "2.5" gives 0.5 and
                ' is rejected, while "3" gives 0.
                If Val(ByNtxtNumChars.Text) Mod 1 <> 0 Then 'Checks to see if entered number is an integer.
                    LogWrite("Error: Number must be an integer.", True)
                    Return 0
                End If
                If Val(ByNtxtNumChars.Text) < 0 Then 'A negative count has no characters to take.
                    LogWrite("Error: Number must be zero or greater.", True)
                    Return 0
                End If
                ByNNumChars = Val(ByNtxtNumChars.Text)
                Return 1
            Case "By File Type"
                Return 1
            Case "By File Group"
                Return 1
            ' SplitType is Nothing after ClearInfo and stays so on the Start tab, so Split reports
            ' missing information until a split tab is chosen.
            Case Else
                LogWrite("Error: Needed information is missing.", True)
                Return 0
        End Select
    End Function

    'SPLIT BY AMOUNT CODE FOLLOWS
    Public Sub SplitByAmount()
        Dim LoopNum As Integer = 0
        Dim FileNumPerFold As Integer = 0
        LogWrite("Determining number of new folders to create...")

        'Calculation that determines the number of folders to be created based on entered info. 
        If FileNum Mod ByANumOfFiles = 0 Then
            ' The division is exact here because the remainder is 0, so assigning the Double
            ' result to an Integer loses nothing.
            MastNumFToCreate = FileNum / ByANumOfFiles
        Else
            ' This rounds up when the files don't divide evenly: 10 files at 3 per folder gives 10
            ' \ 3 + 1 = 4 folders.
            MastNumFToCreate = (FileNum \ ByANumOfFiles) + 1
        End If

        'This procedure creates the calculated number of folders when split is
        'determined by amount.

        CreateFolders()
        ' CreateFolders adds only the folders it made, so fewer than planned means it failed and
        ' has logged why. The split stops there, as on a failed move.
        If CreatedFolders.Count < MastNumFToCreate Then Exit Sub

        LogWrite("Now moving files to new folders. Please be patient, this may take some time depending on the number of files being moved.")

        For Each FO As String In CreatedFolders
            ' LoopNum carries on across folders, so files go out in FileList order: 10 files at 3
            ' per folder land as 3, 3, 3 and 1.
            While FileNumPerFold <> ByANumOfFiles And LoopNum <> FileList.Count
                Dim FP As String = FO & "\" & My.Computer.FileSystem.GetName(FileList(LoopNum)) 'This path contains the new path for the current file being processed.
                Try
                    File.Move(FileList(LoopNum), FP)
                Catch ex As Exception
                    LogWrite("Error moving files. Please see below for more information.", True)
                    LogWrite(ex.Message)
                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                    ' On a failed move the split stops. Files already moved stay in their new
                    ' folders, and the form state is kept.
                    Exit Sub
                End Try
                FileNumPerFold += 1
                LoopNum += 1
            End While
            FileNumPerFold = Nothing
        Next
        LogWrite("Finished moving files.")
        ' The files have moved, so FileList no longer matches the disk. The state is wiped, and a
        ' folder must be chosen again before another split.
        ClearInfo()
        FPath = Nothing
        txtFolderPath.Text = Nothing
        lblStartMsg.Text = "You may select a split type after you choose a folder"
    End Sub

    'When selected, the sender will have a tag that states whether it is "Normal" or "Compact"
    Private Sub BySrad_Click(sender As Object, e As EventArgs) Handles BySradCompact.Click, BySradNormal.Click
        ' This reads Tag late-bound. The radio Tags "Normal" and "Compact" must match the Case
        ' labels in SplitBySize.
        BySSortMode = sender.tag
    End Sub

    'SPLIT BY SIZE CODE FOLLOWS
    Public Sub SplitBySize()
        Dim LoopNum As Integer = 0                  'Number used in both sort modes to move the current file in line
        '                                           'in FileList and Created Folders to the next when appropriate.
        Dim SizeCount As Long = 0                   'Counts the size of files added to a folder. 
        '                                           'Reset count to 0 when net file doesn't fit into the
        '                                           'previous folder. 
        Dim FoldNum As Integer = 1                  'Creates the actual number one, two, three, etc. on the end of a folder name when processing files. 

        LogWrite("Determining number of new folders to create...")
        ' This is a ceiling division: a 250 MB folder with a 100 MB limit gives 250 \ 100 + 1 = 3
        ' folders. An empty folder gives 0.
        If FoldSize Mod BySSize = 0 Then
            MastNumFToCreate = FoldSize / BySSize
        Else
            MastNumFToCreate = (FoldSize \ BySSize) + 1
        End If

        ' Only Compact mode uses this count to create folders. Normal mode creates as many folders
        ' as the files need.
        LogWrite("The number of folders to be created is estimated to be " & MastNumFToCreate & ", but this may vary depending on the size of certain files.")
        LogWrite("Now moving files to new folders. Please be patient, this may take some time depending on the number of files being moved.")

        Select Case BySSortMode
            Case "Normal"
                Dim FP As String
                ' An empty folder takes the next file whatever its size, so a file as large as
                ' BySSize, or larger, gets a folder of its own and LoopNum always advances.
                While LoopNum <> FileList.Count
                    ' Normal mode doesn't know the final folder count, so numbers are padded to a
                    ' fixed five digits ("Folder 00001"), not to the width of MastNumFToCreate as
                    ' in CreateFolders.
                    FP = FPath & "\" & txtFNames.Text & Space(1) & FoldNum.ToString.PadLeft(5, "0")
                    Try
                        Directory.CreateDirectory(FP)
                    Catch ex As Exception
                        LogWrite("Error creating folders. Please see below for more information.", True)
                        LogWrite(ex.Message)
                        LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                        Exit Sub
                    End Try
                    FoldNum += 1
                    Try
                        ' VB's And evaluates both sides, so once LoopNum equals FileList.Count,
                        ' FileSize(LoopNum) is out of range and throws. The outer Catch below
                        ' absorbs that, and that is how the loop for the last folder ends. A file
                        ' is added to a folder that is empty or while the running total stays
                        ' strictly below BySSize.
                        ' Example: with a limit of 100 and files of 60, 50 and 30, the first
                        ' folder gets the 60 and the second gets the 50 and the 30.
                        Do While LoopNum <> FileList.Count And (SizeCount = 0 Or SizeCount + FileSize(LoopNum) < BySSize)
                            'Increases each time as long as both the number of files in this folder and total number
                            'of files being processed has not been reached and the file size of the calculated size
                            'of the next file (by order in FileList) and the size limit (BySSize) isn't greater than
                            'or equal to the size limit
                            Dim FN As String = FP & "\" & My.Computer.FileSystem.GetName(FileList(LoopNum))
                            'The full path to be applied as an argument to the (n+1)th file in line of those being processed.
                            'This path is used to move the file to the correct directory.
                            Try
                                File.Move(FileList(LoopNum), FN)
                            Catch ex As Exception
                                LogWrite("Error moving files. Please see below for more information.", True)
                                LogWrite(ex.Message)
                                LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                                Exit Sub
                            End Try
                            SizeCount += FileSize(LoopNum)
                            LoopNum += 1
                        Loop
                    Catch ex As Exception
                        'The last file in FileList has been passed.
                    End Try
                    ' Each new folder starts its running total at zero.
                    SizeCount = Nothing
                End While
            Case "Compact"
                ' Compact mode starts with the MastNumFToCreate folders made here and adds the
                ' next one when no folder has room for a file. CreatedFolders must be empty
                ' beforehand so that its indexes line up with FoldSizes.
                CreateFolders()
                If CreatedFolders.Count < MastNumFToCreate Then Exit Sub
                'A boolean that states when a file has been placed in the acceptable folder.
                Dim FilePlaced As Boolean = False

                'A number counter used to set the index CurrentFolder to the first folder in line to accept files.
                Dim CurrentFolder As Integer = 0
                ' VB array bounds are inclusive, so this holds one running total per created
                ' folder, indexed like CreatedFolders.
                Dim FoldSizes(CreatedFolders.Count - 1) As Double
                'This array allows numbers holding the total size of files in each folder created since the beginning
                'of processing.

                For Each Item As String In FileList 'FileList is a list of files to process.
                    Do Until FilePlaced = True
                        If CurrentFolder = CreatedFolders.Count Then
                            ' No folder made so far has room for this file, so the next one is
                            ' made, numbered and padded like those of CreateFolders.
                            Dim FP As String = FPath & "\" & txtFNames.Text & Space(1) & (CreatedFolders.Count + 1).ToString.PadLeft(MastNumFToCreate.ToString.Length, "0")
                            Try
                                Directory.CreateDirectory(FP)
                            Catch ex As Exception
                                LogWrite("Error creating folders. Please see below for more information.", True)
                                LogWrite(ex.Message)
                                LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                                Exit Sub
                            End Try
                            CreatedFolders.Add(FP)
                            ReDim Preserve FoldSizes(CurrentFolder)
                        End If
                        If FoldSizes(CurrentFolder) < BySSize Then
                            ' FileList holds unique full paths, so IndexOf(Item) gives this file's
                            ' index in the parallel FileSize list. This is a first fit: with a
                            ' limit of 100 and files of 60, 50 and 30, the 50 goes to the second
                            ' folder and the 30 goes back into the first, making 90. An empty
                            ' folder takes any file.
                            If FoldSizes(CurrentFolder) = 0 Or FoldSizes(CurrentFolder) + FileSize(FileList.IndexOf(Item)) < BySSize Then
                                '^^ Looks for an applicable folder to place file in.
                                'The two sections of the "if" statement listed immediately above compose of: 
                                'Clause 1:     If the size of the current folder (index found by comparing name of folder 
                                '              created to folders listed in FoldSizes array) is less than the size
                                '              limit, or is not too large to place any more files in it.
                                'Clause 2:     If the size of the folder listed in FoldSizes array (index found by
                                '              comparing name of file in FileList to createdfolders) added onto the next
                                '              file in FileList to process is less than the max size or will not exceed it.
                                Try
                                    File.Move(Item, CreatedFolders(CurrentFolder) & "\" & My.Computer.FileSystem.GetName(Item))
                                    '^^ Move the file 
                                Catch ex As Exception
                                    LogWrite("Error moving files. Please see below for more information.", True)
                                    LogWrite(ex.Message)
                                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                                    Exit Sub
                                End Try
                                FoldSizes(CurrentFolder) += FileSize(FileList.IndexOf(Item))
                                'Add the size of the current file acted upon to the array holding the size of each folder.
                                FilePlaced = True
                            Else
                                CurrentFolder += 1
                            End If
                        Else
                            CurrentFolder += 1
                        End If
                    Loop

                    FilePlaced = False
                    ' Restarting at folder 0 for every file is what makes this a first fit: each
                    ' file goes to the lowest-numbered folder that still has room.
                    CurrentFolder = 0
                Next
        End Select

        LogWrite("Finished moving files.")
        ClearInfo()
        FPath = Nothing
        txtFolderPath.Text = Nothing
        lblStartMsg.Text = "You may select a split type after you choose a folder"

    End Sub

    'SPLIT BY NAME CODE FOLLOWS
    Public Sub SplitByName()
        Dim FoldsToCreate As New List(Of String)
        Dim FoldIndex As Integer
        Dim FoldName As String
        LogWrite("Folders are created while processing files, therefore, number of folders created won't be reported until finished.")

        LogWrite("Now moving files. Please be patient, this may take time depending on the number of files being moved.")

        For Each Item As String In FileList
            ' Math.Min keeps Substring within short names, and ToUpper makes the prefix
            ' case-insensitive. Example: with 3 characters, "readme.txt" and "README.md" both go
            ' to "REA", and "ab" goes to "AB". With 0 characters, every file shares one folder.
            FoldName = My.Computer.FileSystem.GetName(Item).Substring(0, Math.Min(ByNNumChars, My.Computer.FileSystem.GetName(Item).Length)).ToUpper
            If FoldsToCreate.Contains(FoldName) = False Then
                ' Here the prefix comes before the naming-scheme text, the reverse of the numbered
                ' splits.
                Dim FP As String = FPath & "\" & FoldName & Space(1) & txtFNames.Text
                Try
                    Directory.CreateDirectory(FP)
                Catch ex As Exception
                    LogWrite("Error creating folders. Please see below for more information.", True)
                    LogWrite(ex.Message)
                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                    Exit Sub
                End Try
                ' FoldsToCreate and CreatedFolders are appended together, so an index in one names
                ' the same folder in the other. This relies on CreatedFolders starting empty.
                FoldsToCreate.Add(FoldName)
                CreatedFolders.Add(FP)
                FoldIndex = FoldsToCreate.IndexOf(FoldName)
                Try
                    File.Move(Item, CreatedFolders(FoldIndex) & "\" & My.Computer.FileSystem.GetName(Item))
                Catch ex As Exception
                    LogWrite("Error moving files. Please see below for more information.", True)
                    LogWrite(ex.Message)
                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                    Exit Sub
                End Try
            Else
                FoldIndex = FoldsToCreate.IndexOf(FoldName)
                Try
                    File.Move(Item, CreatedFolders(FoldIndex) & "\" & My.Computer.FileSystem.GetName(Item))
                Catch ex As Exception
                    LogWrite("Error moving files. Please see below for more information.", True)
                    LogWrite(ex.Message)
                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                    Exit Sub
                End Try
            End If
        Next
        LogWrite("Finished. Number of folders created was " & CreatedFolders.Count & ".")

        'Now handles clearing all previous info from the form to allow repeating of process. 
        ClearInfo()
        FPath = Nothing
        txtFolderPath.Text = Nothing
        lblStartMsg.Text = "You may select a split type after you choose a folder"

    End Sub

    'SPLIT BY FILE TYPE CODE FOLLOWS
    Public Sub SplitByFileType()
        Dim FP As String
        Dim CFNm As String 'Creating Folder named chosen by the current extension of the file the path is created for
        LogWrite("Folders are created while processing files, therefore, number of folders created won't be reported until finished.")

        LogWrite("Now moving files. Please be patient, this may take time depending on the number of files being moved.")

        For Each Item As String In FileList
            ' GetExtension keeps the dot and takes only the last extension: "a.tar.gz" gives
            ' ".gz". A file with no extension gives an empty string and goes to a folder named by
            ' the naming text alone.
            Dim Ext As String = System.IO.Path.GetExtension(Item) 'Holds the extension name for the file being acted upon
            'to produce a folder with that name (the file extension) for that file to be moved to.

            'This first piece of code handles whether or not a new folder should be created due to the first
            'determination of whether or not a folder with the same name as the one about to be created exists.
            'If it does, the code simply writes a line to submit the file about to be moved (the file being acted
            'upon as described in the comment above this line of code) to the folder. If it does not, the new
            'folder is created and the current file moved to it.
            If CreatedFolders.Contains(FPath & "\" & Ext & Space(1) & txtFNames.Text) Then
                CFNm = CreatedFolders(CreatedFolders.IndexOf(FPath & "\" & Ext & Space(1) & txtFNames.Text))
                Try
                    File.Move(Item, CFNm & "\" & My.Computer.FileSystem.GetName(Item))
                Catch ex As Exception
                    LogWrite("Error moving files. Please see below for more information.", True)
                    LogWrite(ex.Message)
                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                    Exit Sub
                End Try
            Else
                FP = FPath & "\" & Ext & Space(1) & txtFNames.Text
                Try
                    Directory.CreateDirectory(FP)
                    ' A path is added only after CreateDirectory succeeds. The Contains check
                    ' above is case-sensitive, so ".JPG" and ".jpg" are separate entries.
                    CreatedFolders.Add(FP)
                Catch ex As Exception
                    LogWrite("Error creating folders. Please see below for more information.", True)
                    LogWrite(ex.Message)
                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                    Exit Sub
                End Try
                Try
                    File.Move(Item, FP & "\" & My.Computer.FileSystem.GetName(Item))
                Catch ex As Exception
                    LogWrite("Error moving files. Please see below for more information.", True)
                    LogWrite(ex.Message)
                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                    Exit Sub
                End Try

            End If
        Next

        LogWrite("Finished. Number of folders created was " & CreatedFolders.Count & ".")

        'Now handles clearing all previous info from the form to allow repeating of process. 
        ClearInfo()
        FPath = Nothing
        txtFolderPath.Text = Nothing
        lblStartMsg.Text = "You may select a split type after you choose a folder"

    End Sub

    'SPLIT BY FILE GROUP CODE FOLLOWS
    Public Sub SplitByFileGroup()
        Dim FP As String
        Dim FG As String 'Holds the file group that the current file being acted upon belongs to.
        Dim CFNm As String
        'Holds the path of the existing folder for the file group of the file being acted upon.
        LogWrite("Folders are created while processing files, therefore, number of folders created won't be reported until finished.")

        LogWrite("Now moving files. Please be patient, this may take time depending on the number of files being moved.")

        For Each Item As String In FileList
            Dim Ext As String 'Holds the extension name for the file being acted upon
            'to check what group it belongs to.
            Ext = System.IO.Path.GetExtension(Item)
            FG = GetGroup(Ext)

            'This first piece of code handles whether or not a new folder should be created due to the first
            'determination of whether or not a folder with the same name as the one about to be created exists.
            'If it does, the code simply writes a line to submit the file about to be moved (the file being acted
            'upon as described in the comment above this line of code) to the folder. If it does not, the new
            'folder is created and the current file moved to it.
            If CreatedFolders.Contains(FPath & "\" & FG & Space(1) & txtFNames.Text) Then
                CFNm = CreatedFolders(CreatedFolders.IndexOf(FPath & "\" & FG & Space(1) & txtFNames.Text))
                Try
                    File.Move(Item, CFNm & "\" & My.Computer.FileSystem.GetName(Item))
                Catch ex As Exception
                    LogWrite("Error moving files. Please see below for more information.", True)
                    LogWrite(ex.Message)
                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                    Exit Sub
                End Try
            Else
                FP = FPath & "\" & FG & Space(1) & txtFNames.Text
                Try
                    Directory.CreateDirectory(FP)
                    CreatedFolders.Add(FP)
                Catch ex As Exception
                    LogWrite("Error creating folders. Please see below for more information.", True)
                    LogWrite(ex.Message)
                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                    Exit Sub
                End Try
                Try
                    File.Move(Item, FP & "\" & My.Computer.FileSystem.GetName(Item))
                Catch ex As Exception
                    LogWrite("Error moving files. Please see below for more information.", True)
                    LogWrite(ex.Message)
                    LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                    Exit Sub
                End Try
            End If
        Next
        LogWrite("Finished. Number of folders created was " & CreatedFolders.Count & ".")

        ' This must run before ClearInfo and before FPath is cleared. The path matches the one
        ' built above for the group "Miscellaneous". GetFiles counts every file in that folder,
        ' including any that were there before the split.
        If CreatedFolders.Contains(FPath & "\Miscellaneous " & txtFNames.Text) Then
            Dim MF As Integer = My.Computer.FileSystem.GetFiles(FPath & "\Miscellaneous " & txtFNames.Text).Count
            LogWrite("While moving files, Folder Axe came across " & MF & " file(s) with file types it didn't recognize.", True)
            LogWrite("You are encouraged to go to http://downloads.example/file-type-contact-form.html/ and submit the file extensions of the files in the Miscellaneous folder. This will allow the author to add these file types in the next version of Folder Axe.", True)
        End If

        'Now handles clearing all previous info from the form to allow repeating of process.
        ClearInfo()
        FPath = Nothing
        txtFolderPath.Text = Nothing
        lblStartMsg.Text = "You may select a split type after you choose a folder"
    End Sub

    ''' <summary>
    ''' The first matching list wins, so an extension in two lists, such as ".ogx" in ByFG_WCP and
    ''' ByFG_VS, returns "Web, Coding, and Programs". Matching ignores case, as extensions do, so
    ''' ".JPG" matches ".jpg" and lands in Images. The returned name becomes the folder prefix.
    ''' </summary>
    Public Function GetGroup(ByVal ItemExt As String) As String
        'The purpose of this function is to determine whether or not the file-type of the file acted upon 
        'is an extension of a group. If it is not, the file is moved to a folder with the title "Miscellaneous".
        If ByFG_ADI.Contains(ItemExt, StringComparer.OrdinalIgnoreCase) Then
            'ByFG stands for By File Group.
            Return "Archives and Disc Images"
        ElseIf ByFG_Docs.Contains(ItemExt, StringComparer.OrdinalIgnoreCase) Then
            Return "Documents"
        ElseIf ByFG_WCP.Contains(ItemExt, StringComparer.OrdinalIgnoreCase) Then
            Return "Web, Coding, and Programs"
        ElseIf ByFG_Img.Contains(ItemExt, StringComparer.OrdinalIgnoreCase) Then
            Return "Images"
        ElseIf ByFG_VS.Contains(ItemExt, StringComparer.OrdinalIgnoreCase) Then
            Return "Videos and Subtitles"
        ElseIf ByFG_Aud.Contains(ItemExt, StringComparer.OrdinalIgnoreCase) Then
            Return "Audio"
        Else
            Return "Miscellaneous"
        End If
    End Function

    'CREATE FOLDERS CODE FOLLOWS
    Public Sub CreateFolders()
        LogWrite(MastNumFToCreate & " folders will be created.")
        LogWrite("Creating Folders...")
        ' Numbers are padded to the width of the total: 120 folders gives "Folder 001" to "Folder
        ' 120", so the names sort in order.
        Dim DigUsd As Integer = MastNumFToCreate.ToString.Length 'The number of digits in the total number of folders to be created.
        ' With MastNumFToCreate at 0 the loop doesn't run and no folder is made.
        For Num As Integer = 1 To MastNumFToCreate
            Dim FP As String = FPath & "\" & txtFNames.Text & Space(1) & Num.ToString.PadLeft(DigUsd, "0")
            Try
                Directory.CreateDirectory(FP)
            Catch ex As Exception
                LogWrite("Error creating folders. Please see below for more information.", True)
                LogWrite(ex.Message)
                LogWrite("If the above wasn't enough to help you correct the problem, please copy this whole log, and paste it into the contact form on http://downloads.example.", True)
                Exit Sub
            End Try
            ' A path is added only after its folder exists. If a creation fails, the list holds
            ' only the folders made so far, and the callers stop.
            CreatedFolders.Add(FP)
        Next
        LogWrite("Folders created.")
    End Sub

End Class
