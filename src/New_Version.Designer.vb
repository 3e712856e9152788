<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class New_Version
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(New_Version))
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblCurrVer = New System.Windows.Forms.Label()
        Me.lblNewVer = New System.Windows.Forms.Label()
        Me.llblFAPage = New System.Windows.Forms.LinkLabel()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picIcon
        '
        Me.picIcon.Image = Global.Folder_Axe.My.Resources.Resources.Folder_Axe_Icon_64
        Me.picIcon.Location = New System.Drawing.Point(12, 12)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(64, 64)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 0
        Me.picIcon.TabStop = False
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(82, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(283, 16)
        Me.lblInfo.TabIndex = 1
        Me.lblInfo.Text = "There's a new version of Folder Axe available!"
        '
        'lblCurrVer
        '
        Me.lblCurrVer.AutoSize = True
        Me.lblCurrVer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrVer.Location = New System.Drawing.Point(82, 38)
        Me.lblCurrVer.Name = "lblCurrVer"
        Me.lblCurrVer.Size = New System.Drawing.Size(94, 15)
        Me.lblCurrVer.TabIndex = 2
        Me.lblCurrVer.Text = "Current Version:"
        '
        'lblNewVer
        '
        Me.lblNewVer.AutoSize = True
        Me.lblNewVer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewVer.Location = New System.Drawing.Point(82, 61)
        Me.lblNewVer.Name = "lblNewVer"
        Me.lblNewVer.Size = New System.Drawing.Size(95, 15)
        Me.lblNewVer.TabIndex = 3
        Me.lblNewVer.Text = "Newest Version:"
        '
        'llblFAPage
        '
        Me.llblFAPage.AutoSize = True
        Me.llblFAPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.llblFAPage.LinkArea = New System.Windows.Forms.LinkArea(7, 44)
        Me.llblFAPage.Location = New System.Drawing.Point(12, 87)
        Me.llblFAPage.Name = "llblFAPage"
        Me.llblFAPage.Size = New System.Drawing.Size(368, 19)
        Me.llblFAPage.TabIndex = 4
        Me.llblFAPage.TabStop = True
        Me.llblFAPage.Text = "Visit: http://folderaxeapps.example/folder-axe.html to download!"
        Me.llblFAPage.UseCompatibleTextRendering = True
        '
        'New_Version
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(378, 116)
        Me.Controls.Add(Me.llblFAPage)
        Me.Controls.Add(Me.lblNewVer)
        Me.Controls.Add(Me.lblCurrVer)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.picIcon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "New_Version"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "New Version Available!"
        Me.TopMost = True
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblCurrVer As System.Windows.Forms.Label
    Friend WithEvents lblNewVer As System.Windows.Forms.Label
    Friend WithEvents llblFAPage As System.Windows.Forms.LinkLabel
End Class
