<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Folder_Axe
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Folder_Axe))
        Me.btnSelectFolder = New System.Windows.Forms.Button()
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblSplitType = New System.Windows.Forms.Label()
        Me.lblSTInfo = New System.Windows.Forms.Label()
        Me.ByAlblNumOfFiles = New System.Windows.Forms.Label()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.lblFNameScheme = New System.Windows.Forms.Label()
        Me.ByAtxtNumFiles = New System.Windows.Forms.TextBox()
        Me.txtFNames = New System.Windows.Forms.TextBox()
        Me.BySlblSizeLimit = New System.Windows.Forms.Label()
        Me.ByStxtSize = New System.Windows.Forms.TextBox()
        Me.btnSplit = New System.Windows.Forms.Button()
        Me.lblLog = New System.Windows.Forms.Label()
        Me.rtxtLog = New System.Windows.Forms.RichTextBox()
        Me.BySbtnUnit = New System.Windows.Forms.Button()
        Me.BySlblUnitInfo = New System.Windows.Forms.Label()
        Me.BySlblLowestSize = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.tbcSplitType = New System.Windows.Forms.TabControl()
        Me.tbpStart = New System.Windows.Forms.TabPage()
        Me.lblStartMsg = New System.Windows.Forms.Label()
        Me.tbpByAmount = New System.Windows.Forms.TabPage()
        Me.tbpBySize = New System.Windows.Forms.TabPage()
        Me.BySllblSortHelp = New System.Windows.Forms.LinkLabel()
        Me.BySgrpSortMode = New System.Windows.Forms.GroupBox()
        Me.BySradCompact = New System.Windows.Forms.RadioButton()
        Me.BySradNormal = New System.Windows.Forms.RadioButton()
        Me.tbpByName = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ByNtxtNumChars = New System.Windows.Forms.TextBox()
        Me.ByNlblNumChars = New System.Windows.Forms.Label()
        Me.tbpByFileType = New System.Windows.Forms.TabPage()
        Me.ByFTlblinfo = New System.Windows.Forms.Label()
        Me.btnPaste = New System.Windows.Forms.Button()
        Me.ByFTlblInfo2 = New System.Windows.Forms.Label()
        Me.tbpByFileGroup = New System.Windows.Forms.TabPage()
        Me.ByFGlblInfo = New System.Windows.Forms.Label()
        Me.ByFGlblInfo2 = New System.Windows.Forms.Label()
        Me.ByFGlblInfo3 = New System.Windows.Forms.Label()
        Me.ByFGllblFileGroups = New System.Windows.Forms.LinkLabel()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbcSplitType.SuspendLayout()
        Me.tbpStart.SuspendLayout()
        Me.tbpByAmount.SuspendLayout()
        Me.tbpBySize.SuspendLayout()
        Me.BySgrpSortMode.SuspendLayout()
        Me.tbpByName.SuspendLayout()
        Me.tbpByFileType.SuspendLayout()
        Me.tbpByFileGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSelectFolder
        '
        Me.btnSelectFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectFolder.Location = New System.Drawing.Point(173, 71)
        Me.btnSelectFolder.Name = "btnSelectFolder"
        Me.btnSelectFolder.Size = New System.Drawing.Size(207, 28)
        Me.btnSelectFolder.TabIndex = 2
        Me.btnSelectFolder.Text = "Select a folder to split"
        Me.btnSelectFolder.UseVisualStyleBackColor = True
        '
        'FBD
        '
        Me.FBD.Description = "Select a folder to split"
        Me.FBD.ShowNewFolderButton = False
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.lblInfo.Location = New System.Drawing.Point(168, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(475, 51)
        Me.lblInfo.TabIndex = 1
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        '
        'lblSplitType
        '
        Me.lblSplitType.AutoSize = True
        Me.lblSplitType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSplitType.Location = New System.Drawing.Point(9, 137)
        Me.lblSplitType.Name = "lblSplitType"
        Me.lblSplitType.Size = New System.Drawing.Size(83, 16)
        Me.lblSplitType.TabIndex = 4
        Me.lblSplitType.Text = "Split Type:"
        '
        'lblSTInfo
        '
        Me.lblSTInfo.AutoSize = True
        Me.lblSTInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTInfo.Location = New System.Drawing.Point(98, 138)
        Me.lblSTInfo.Name = "lblSTInfo"
        Me.lblSTInfo.Size = New System.Drawing.Size(284, 16)
        Me.lblSTInfo.TabIndex = 8
        Me.lblSTInfo.Text = "(Click on a type to see information and options)"
        '
        'ByAlblNumOfFiles
        '
        Me.ByAlblNumOfFiles.AutoSize = True
        Me.ByAlblNumOfFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ByAlblNumOfFiles.Location = New System.Drawing.Point(6, 12)
        Me.ByAlblNumOfFiles.Name = "ByAlblNumOfFiles"
        Me.ByAlblNumOfFiles.Size = New System.Drawing.Size(239, 16)
        Me.ByAlblNumOfFiles.TabIndex = 9
        Me.ByAlblNumOfFiles.Text = "How many files do you want per folder?"
        '
        'txtFolderPath
        '
        Me.txtFolderPath.BackColor = System.Drawing.Color.White
        Me.txtFolderPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolderPath.ForeColor = System.Drawing.Color.Black
        Me.txtFolderPath.Location = New System.Drawing.Point(12, 113)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.ReadOnly = True
        Me.txtFolderPath.Size = New System.Drawing.Size(631, 22)
        Me.txtFolderPath.TabIndex = 3
        '
        'lblFNameScheme
        '
        Me.lblFNameScheme.AutoSize = True
        Me.lblFNameScheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFNameScheme.Location = New System.Drawing.Point(177, 363)
        Me.lblFNameScheme.Name = "lblFNameScheme"
        Me.lblFNameScheme.Size = New System.Drawing.Size(153, 16)
        Me.lblFNameScheme.TabIndex = 12
        Me.lblFNameScheme.Text = "Folder Naming Scheme:"
        '
        'ByAtxtNumFiles
        '
        Me.ByAtxtNumFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ByAtxtNumFiles.Location = New System.Drawing.Point(251, 9)
        Me.ByAtxtNumFiles.MaxLength = 10
        Me.ByAtxtNumFiles.Name = "ByAtxtNumFiles"
        Me.ByAtxtNumFiles.Size = New System.Drawing.Size(109, 22)
        Me.ByAtxtNumFiles.TabIndex = 10
        '
        'txtFNames
        '
        Me.txtFNames.Enabled = False
        Me.txtFNames.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFNames.Location = New System.Drawing.Point(336, 360)
        Me.txtFNames.Name = "txtFNames"
        Me.txtFNames.Size = New System.Drawing.Size(298, 22)
        Me.txtFNames.TabIndex = 13
        '
        'BySlblSizeLimit
        '
        Me.BySlblSizeLimit.AutoSize = True
        Me.BySlblSizeLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BySlblSizeLimit.Location = New System.Drawing.Point(6, 12)
        Me.BySlblSizeLimit.Name = "BySlblSizeLimit"
        Me.BySlblSizeLimit.Size = New System.Drawing.Size(270, 16)
        Me.BySlblSizeLimit.TabIndex = 15
        Me.BySlblSizeLimit.Text = "What should the size limit for each folder be?"
        '
        'ByStxtSize
        '
        Me.ByStxtSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ByStxtSize.Location = New System.Drawing.Point(282, 9)
        Me.ByStxtSize.MaxLength = 10
        Me.ByStxtSize.Name = "ByStxtSize"
        Me.ByStxtSize.Size = New System.Drawing.Size(92, 22)
        Me.ByStxtSize.TabIndex = 16
        '
        'btnSplit
        '
        Me.btnSplit.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSplit.Location = New System.Drawing.Point(12, 354)
        Me.btnSplit.Name = "btnSplit"
        Me.btnSplit.Size = New System.Drawing.Size(159, 35)
        Me.btnSplit.TabIndex = 17
        Me.btnSplit.Text = "Split!"
        Me.btnSplit.UseVisualStyleBackColor = True
        '
        'lblLog
        '
        Me.lblLog.AutoSize = True
        Me.lblLog.Location = New System.Drawing.Point(12, 392)
        Me.lblLog.Name = "lblLog"
        Me.lblLog.Size = New System.Drawing.Size(28, 13)
        Me.lblLog.TabIndex = 19
        Me.lblLog.Text = "Log:"
        '
        'rtxtLog
        '
        Me.rtxtLog.BackColor = System.Drawing.Color.White
        Me.rtxtLog.HideSelection = False
        Me.rtxtLog.Location = New System.Drawing.Point(12, 408)
        Me.rtxtLog.Name = "rtxtLog"
        Me.rtxtLog.ReadOnly = True
        Me.rtxtLog.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtxtLog.Size = New System.Drawing.Size(631, 117)
        Me.rtxtLog.TabIndex = 21
        Me.rtxtLog.Text = ""
        '
        'BySbtnUnit
        '
        Me.BySbtnUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BySbtnUnit.Location = New System.Drawing.Point(380, 9)
        Me.BySbtnUnit.Name = "BySbtnUnit"
        Me.BySbtnUnit.Size = New System.Drawing.Size(39, 22)
        Me.BySbtnUnit.TabIndex = 22
        Me.BySbtnUnit.Tag = "By Amount"
        Me.BySbtnUnit.Text = "MB"
        Me.BySbtnUnit.UseVisualStyleBackColor = True
        '
        'BySlblUnitInfo
        '
        Me.BySlblUnitInfo.AutoSize = True
        Me.BySlblUnitInfo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.BySlblUnitInfo.Location = New System.Drawing.Point(6, 34)
        Me.BySlblUnitInfo.Name = "BySlblUnitInfo"
        Me.BySlblUnitInfo.Size = New System.Drawing.Size(490, 32)
        Me.BySlblUnitInfo.TabIndex = 23
        Me.BySlblUnitInfo.Text = "Click KB/MB/GB to button to switch between Kilobytes, Megabytes, and Gigabytes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(If you" &
    " switch, please make sure the number you entered is correct!)"
        '
        'BySlblLowestSize
        '
        Me.BySlblLowestSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BySlblLowestSize.ForeColor = System.Drawing.Color.Blue
        Me.BySlblLowestSize.Location = New System.Drawing.Point(6, 67)
        Me.BySlblLowestSize.Name = "BySlblLowestSize"
        Me.BySlblLowestSize.Size = New System.Drawing.Size(473, 61)
        Me.BySlblLowestSize.TabIndex = 24
        '
        'picLogo
        '
        Me.picLogo.Image = My.Resources.Resources.Logo
        Me.picLogo.Location = New System.Drawing.Point(12, 12)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(150, 95)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogo.TabIndex = 0
        Me.picLogo.TabStop = False
        '
        'tbcSplitType
        '
        Me.tbcSplitType.Controls.Add(Me.tbpStart)
        Me.tbcSplitType.Controls.Add(Me.tbpByAmount)
        Me.tbcSplitType.Controls.Add(Me.tbpBySize)
        Me.tbcSplitType.Controls.Add(Me.tbpByName)
        Me.tbcSplitType.Controls.Add(Me.tbpByFileType)
        Me.tbcSplitType.Controls.Add(Me.tbpByFileGroup)
        Me.tbcSplitType.Enabled = False
        Me.tbcSplitType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcSplitType.HotTrack = True
        Me.tbcSplitType.Location = New System.Drawing.Point(12, 156)
        Me.tbcSplitType.Name = "tbcSplitType"
        Me.tbcSplitType.SelectedIndex = 0
        Me.tbcSplitType.Size = New System.Drawing.Size(631, 198)
        Me.tbcSplitType.TabIndex = 28
        '
        'tbpStart
        '
        Me.tbpStart.Controls.Add(Me.lblStartMsg)
        Me.tbpStart.Location = New System.Drawing.Point(4, 25)
        Me.tbpStart.Name = "tbpStart"
        Me.tbpStart.Size = New System.Drawing.Size(623, 169)
        Me.tbpStart.TabIndex = 4
        Me.tbpStart.Tag = "Start"
        Me.tbpStart.Text = "Start"
        Me.tbpStart.UseVisualStyleBackColor = True
        '
        'lblStartMsg
        '
        Me.lblStartMsg.BackColor = System.Drawing.Color.White
        Me.lblStartMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartMsg.Location = New System.Drawing.Point(3, 5)
        Me.lblStartMsg.Name = "lblStartMsg"
        Me.lblStartMsg.Size = New System.Drawing.Size(616, 159)
        Me.lblStartMsg.TabIndex = 0
        Me.lblStartMsg.Text = "You may select a split type after you choose a folder"
        Me.lblStartMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbpByAmount
        '
        Me.tbpByAmount.Controls.Add(Me.ByAtxtNumFiles)
        Me.tbpByAmount.Controls.Add(Me.ByAlblNumOfFiles)
        Me.tbpByAmount.Location = New System.Drawing.Point(4, 25)
        Me.tbpByAmount.Name = "tbpByAmount"
        Me.tbpByAmount.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpByAmount.Size = New System.Drawing.Size(623, 169)
        Me.tbpByAmount.TabIndex = 0
        Me.tbpByAmount.Tag = "By Amount"
        Me.tbpByAmount.Text = "By Amount"
        Me.tbpByAmount.UseVisualStyleBackColor = True
        '
        'tbpBySize
        '
        Me.tbpBySize.Controls.Add(Me.BySllblSortHelp)
        Me.tbpBySize.Controls.Add(Me.BySgrpSortMode)
        Me.tbpBySize.Controls.Add(Me.BySlblLowestSize)
        Me.tbpBySize.Controls.Add(Me.BySlblSizeLimit)
        Me.tbpBySize.Controls.Add(Me.BySlblUnitInfo)
        Me.tbpBySize.Controls.Add(Me.ByStxtSize)
        Me.tbpBySize.Controls.Add(Me.BySbtnUnit)
        Me.tbpBySize.Location = New System.Drawing.Point(4, 25)
        Me.tbpBySize.Name = "tbpBySize"
        Me.tbpBySize.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpBySize.Size = New System.Drawing.Size(623, 169)
        Me.tbpBySize.TabIndex = 1
        Me.tbpBySize.Tag = "By Size"
        Me.tbpBySize.Text = "By Size"
        Me.tbpBySize.UseVisualStyleBackColor = True
        '
        'BySllblSortHelp
        '
        Me.BySllblSortHelp.AutoSize = True
        Me.BySllblSortHelp.LinkArea = New System.Windows.Forms.LinkArea(39, 10)
        Me.BySllblSortHelp.Location = New System.Drawing.Point(203, 137)
        Me.BySllblSortHelp.Name = "BySllblSortHelp"
        Me.BySllblSortHelp.Size = New System.Drawing.Size(288, 20)
        Me.BySllblSortHelp.TabIndex = 26
        Me.BySllblSortHelp.TabStop = True
        Me.BySllblSortHelp.Text = "For a good explanation of this option, click here."
        Me.BySllblSortHelp.UseCompatibleTextRendering = True
        '
        'BySgrpSortMode
        '
        Me.BySgrpSortMode.Controls.Add(Me.BySradCompact)
        Me.BySgrpSortMode.Controls.Add(Me.BySradNormal)
        Me.BySgrpSortMode.Location = New System.Drawing.Point(6, 121)
        Me.BySgrpSortMode.Name = "BySgrpSortMode"
        Me.BySgrpSortMode.Size = New System.Drawing.Size(191, 42)
        Me.BySgrpSortMode.TabIndex = 25
        Me.BySgrpSortMode.TabStop = False
        Me.BySgrpSortMode.Text = "Sorting Mode"
        '
        'BySradCompact
        '
        Me.BySradCompact.AutoSize = True
        Me.BySradCompact.Location = New System.Drawing.Point(105, 16)
        Me.BySradCompact.Name = "BySradCompact"
        Me.BySradCompact.Size = New System.Drawing.Size(80, 20)
        Me.BySradCompact.TabIndex = 1
        Me.BySradCompact.Tag = "Compact"
        Me.BySradCompact.Text = "Compact"
        Me.BySradCompact.UseVisualStyleBackColor = True
        '
        'BySradNormal
        '
        Me.BySradNormal.AutoSize = True
        Me.BySradNormal.Checked = True
        Me.BySradNormal.Location = New System.Drawing.Point(6, 16)
        Me.BySradNormal.Name = "BySradNormal"
        Me.BySradNormal.Size = New System.Drawing.Size(70, 20)
        Me.BySradNormal.TabIndex = 0
        Me.BySradNormal.TabStop = True
        Me.BySradNormal.Tag = "Normal"
        Me.BySradNormal.Text = "Normal"
        Me.BySradNormal.UseVisualStyleBackColor = True
        '
        'tbpByName
        '
        Me.tbpByName.Controls.Add(Me.Label1)
        Me.tbpByName.Controls.Add(Me.ByNtxtNumChars)
        Me.tbpByName.Controls.Add(Me.ByNlblNumChars)
        Me.tbpByName.Location = New System.Drawing.Point(4, 25)
        Me.tbpByName.Name = "tbpByName"
        Me.tbpByName.Size = New System.Drawing.Size(623, 169)
        Me.tbpByName.TabIndex = 3
        Me.tbpByName.Tag = "By Name"
        Me.tbpByName.Text = "By Name"
        Me.tbpByName.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(2, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(623, 96)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'ByNtxtNumChars
        '
        Me.ByNtxtNumChars.Location = New System.Drawing.Point(463, 9)
        Me.ByNtxtNumChars.Name = "ByNtxtNumChars"
        Me.ByNtxtNumChars.Size = New System.Drawing.Size(79, 22)
        Me.ByNtxtNumChars.TabIndex = 11
        Me.ByNtxtNumChars.Text = "1"
        '
        'ByNlblNumChars
        '
        Me.ByNlblNumChars.AutoSize = True
        Me.ByNlblNumChars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ByNlblNumChars.Location = New System.Drawing.Point(6, 12)
        Me.ByNlblNumChars.Name = "ByNlblNumChars"
        Me.ByNlblNumChars.Size = New System.Drawing.Size(451, 16)
        Me.ByNlblNumChars.TabIndex = 10
        Me.ByNlblNumChars.Text = "How many characters in the file name (From the left) should be considered?"
        '
        'tbpByFileType
        '
        Me.tbpByFileType.Controls.Add(Me.ByFTlblInfo2)
        Me.tbpByFileType.Controls.Add(Me.ByFTlblinfo)
        Me.tbpByFileType.Location = New System.Drawing.Point(4, 25)
        Me.tbpByFileType.Name = "tbpByFileType"
        Me.tbpByFileType.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpByFileType.Size = New System.Drawing.Size(623, 169)
        Me.tbpByFileType.TabIndex = 5
        Me.tbpByFileType.Tag = "By File Type"
        Me.tbpByFileType.Text = "By File Type"
        Me.tbpByFileType.UseVisualStyleBackColor = True
        '
        'ByFTlblinfo
        '
        Me.ByFTlblinfo.AutoSize = True
        Me.ByFTlblinfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ByFTlblinfo.Location = New System.Drawing.Point(102, 36)
        Me.ByFTlblinfo.Name = "ByFTlblinfo"
        Me.ByFTlblinfo.Size = New System.Drawing.Size(419, 48)
        Me.ByFTlblinfo.TabIndex = 9
        Me.ByFTlblinfo.Text = "This split type does not have any additional options associated with it." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For a description of this split type, see tex" &
    "t to the right of ""Split Type:"""
        Me.ByFTlblinfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnPaste
        '
        Me.btnPaste.Location = New System.Drawing.Point(502, 90)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(141, 23)
        Me.btnPaste.TabIndex = 29
        Me.btnPaste.Text = "Paste path from clipboard"
        Me.btnPaste.UseVisualStyleBackColor = True
        '
        'ByFTlblInfo2
        '
        Me.ByFTlblInfo2.AutoSize = True
        Me.ByFTlblInfo2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ByFTlblInfo2.Location = New System.Drawing.Point(3, 118)
        Me.ByFTlblInfo2.Name = "ByFTlblInfo2"
        Me.ByFTlblInfo2.Size = New System.Drawing.Size(587, 48)
        Me.ByFTlblInfo2.TabIndex = 13
        Me.ByFTlblInfo2.Text = "An example of a file extension is "".jpg"", "".wmv"", "".mp3"", etc." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you would rather split files into groups" &
    " of files, (Ex. Audio, Video, etc.) then choose ""By File Group"""
        '
        'tbpByFileGroup
        '
        Me.tbpByFileGroup.Controls.Add(Me.ByFGllblFileGroups)
        Me.tbpByFileGroup.Controls.Add(Me.ByFGlblInfo3)
        Me.tbpByFileGroup.Controls.Add(Me.ByFGlblInfo2)
        Me.tbpByFileGroup.Controls.Add(Me.ByFGlblInfo)
        Me.tbpByFileGroup.Location = New System.Drawing.Point(4, 25)
        Me.tbpByFileGroup.Name = "tbpByFileGroup"
        Me.tbpByFileGroup.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpByFileGroup.Size = New System.Drawing.Size(623, 169)
        Me.tbpByFileGroup.TabIndex = 6
        Me.tbpByFileGroup.Tag = "By File Group"
        Me.tbpByFileGroup.Text = "By File Group"
        Me.tbpByFileGroup.UseVisualStyleBackColor = True
        '
        'ByFGlblInfo
        '
        Me.ByFGlblInfo.AutoSize = True
        Me.ByFGlblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ByFGlblInfo.Location = New System.Drawing.Point(102, 8)
        Me.ByFGlblInfo.Name = "ByFGlblInfo"
        Me.ByFGlblInfo.Size = New System.Drawing.Size(419, 48)
        Me.ByFGlblInfo.TabIndex = 10
        Me.ByFGlblInfo.Text = "This split type does not have any additional options associated with it." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For a description of this split type, see tex" &
    "t to the right of ""Split Type:"""
        Me.ByFGlblInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ByFGlblInfo2
        '
        Me.ByFGlblInfo2.AutoSize = True
        Me.ByFGlblInfo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ByFGlblInfo2.Location = New System.Drawing.Point(6, 70)
        Me.ByFGlblInfo2.Name = "ByFGlblInfo2"
        Me.ByFGlblInfo2.Size = New System.Drawing.Size(583, 48)
        Me.ByFGlblInfo2.TabIndex = 14
        Me.ByFGlblInfo2.Text = resources.GetString("ByFGlblInfo2.Text")
        '
        'ByFGlblInfo3
        '
        Me.ByFGlblInfo3.AutoSize = True
        Me.ByFGlblInfo3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ByFGlblInfo3.Location = New System.Drawing.Point(1, 149)
        Me.ByFGlblInfo3.Name = "ByFGlblInfo3"
        Me.ByFGlblInfo3.Size = New System.Drawing.Size(624, 16)
        Me.ByFGlblInfo3.TabIndex = 15
        Me.ByFGlblInfo3.Text = "If you would rather split files by their extension, (Ex. "".jpg"", "".wmv"", "".mp3""," &
    " etc.) then choose ""By File Type"""
        '
        'ByFGllblFileGroups
        '
        Me.ByFGllblFileGroups.AutoSize = True
        Me.ByFGllblFileGroups.LinkArea = New System.Windows.Forms.LinkArea(46, 10)
        Me.ByFGllblFileGroups.Location = New System.Drawing.Point(6, 124)
        Me.ByFGllblFileGroups.Name = "ByFGllblFileGroups"
        Me.ByFGllblFileGroups.Size = New System.Drawing.Size(338, 20)
        Me.ByFGllblFileGroups.TabIndex = 16
        Me.ByFGllblFileGroups.TabStop = True
        Me.ByFGllblFileGroups.Text = "To see what file types Folder Axe recognizes, click here."
        Me.ByFGllblFileGroups.UseCompatibleTextRendering = True
        '
        'Folder_Axe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 537)
        Me.Controls.Add(Me.lblSplitType)
        Me.Controls.Add(Me.btnPaste)
        Me.Controls.Add(Me.rtxtLog)
        Me.Controls.Add(Me.lblLog)
        Me.Controls.Add(Me.btnSplit)
        Me.Controls.Add(Me.txtFNames)
        Me.Controls.Add(Me.lblFNameScheme)
        Me.Controls.Add(Me.lblSTInfo)
        Me.Controls.Add(Me.btnSelectFolder)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.txtFolderPath)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.tbcSplitType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Folder_Axe"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Folder Axe"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbcSplitType.ResumeLayout(False)
        Me.tbpStart.ResumeLayout(False)
        Me.tbpByAmount.ResumeLayout(False)
        Me.tbpByAmount.PerformLayout()
        Me.tbpBySize.ResumeLayout(False)
        Me.tbpBySize.PerformLayout()
        Me.BySgrpSortMode.ResumeLayout(False)
        Me.BySgrpSortMode.PerformLayout()
        Me.tbpByName.ResumeLayout(False)
        Me.tbpByName.PerformLayout()
        Me.tbpByFileType.ResumeLayout(False)
        Me.tbpByFileType.PerformLayout()
        Me.tbpByFileGroup.ResumeLayout(False)
        Me.tbpByFileGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnSelectFolder As System.Windows.Forms.Button
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblSplitType As System.Windows.Forms.Label
    Friend WithEvents lblSTInfo As System.Windows.Forms.Label
    Friend WithEvents ByAlblNumOfFiles As System.Windows.Forms.Label
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents lblFNameScheme As System.Windows.Forms.Label
    Friend WithEvents ByAtxtNumFiles As System.Windows.Forms.TextBox
    Friend WithEvents txtFNames As System.Windows.Forms.TextBox
    Friend WithEvents BySlblSizeLimit As System.Windows.Forms.Label
    Friend WithEvents ByStxtSize As System.Windows.Forms.TextBox
    Friend WithEvents btnSplit As System.Windows.Forms.Button
    Friend WithEvents lblLog As System.Windows.Forms.Label
    Friend WithEvents rtxtLog As System.Windows.Forms.RichTextBox
    Friend WithEvents BySbtnUnit As System.Windows.Forms.Button
    Friend WithEvents BySlblUnitInfo As System.Windows.Forms.Label
    Friend WithEvents BySlblLowestSize As System.Windows.Forms.Label
    Friend WithEvents tbcSplitType As System.Windows.Forms.TabControl
    Friend WithEvents tbpByAmount As System.Windows.Forms.TabPage
    Friend WithEvents tbpBySize As System.Windows.Forms.TabPage
    Friend WithEvents btnPaste As System.Windows.Forms.Button
    Friend WithEvents lblStartMsg As System.Windows.Forms.Label
    Friend WithEvents tbpByName As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ByNtxtNumChars As System.Windows.Forms.TextBox
    Friend WithEvents ByNlblNumChars As System.Windows.Forms.Label
    Friend WithEvents tbpStart As System.Windows.Forms.TabPage
    Friend WithEvents BySllblSortHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents BySgrpSortMode As System.Windows.Forms.GroupBox
    Friend WithEvents BySradCompact As System.Windows.Forms.RadioButton
    Friend WithEvents BySradNormal As System.Windows.Forms.RadioButton
    Friend WithEvents tbpByFileType As System.Windows.Forms.TabPage
    Friend WithEvents ByFTlblinfo As System.Windows.Forms.Label
    Friend WithEvents ByFTlblInfo2 As System.Windows.Forms.Label
    Friend WithEvents tbpByFileGroup As System.Windows.Forms.TabPage
    Friend WithEvents ByFGllblFileGroups As System.Windows.Forms.LinkLabel
    Friend WithEvents ByFGlblInfo3 As System.Windows.Forms.Label
    Friend WithEvents ByFGlblInfo2 As System.Windows.Forms.Label
    Friend WithEvents ByFGlblInfo As System.Windows.Forms.Label

End Class
