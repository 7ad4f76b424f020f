<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fAboutCALSARIX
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fAboutCALSARIX))
        Me.pnlAbout_B = New System.Windows.Forms.Panel()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.pnlAbout_T = New System.Windows.Forms.Panel()
        Me.lblInfo_App_OS = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblInfo_App_Version = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblInfo_App_Name = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pbxEAMS = New System.Windows.Forms.PictureBox()
        Me.lblAbout_Txt = New System.Windows.Forms.Label()
        Me.pnlAbout_B.SuspendLayout()
        Me.pnlAbout_T.SuspendLayout()
        CType(Me.pbxEAMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlAbout_B
        '
        Me.pnlAbout_B.Controls.Add(Me.cmdOK)
        Me.pnlAbout_B.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAbout_B.Location = New System.Drawing.Point(0, 349)
        Me.pnlAbout_B.Name = "pnlAbout_B"
        Me.pnlAbout_B.Size = New System.Drawing.Size(498, 47)
        Me.pnlAbout_B.TabIndex = 3
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdOK.Location = New System.Drawing.Point(401, 12)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'pnlAbout_T
        '
        Me.pnlAbout_T.Controls.Add(Me.lblInfo_App_OS)
        Me.pnlAbout_T.Controls.Add(Me.Label10)
        Me.pnlAbout_T.Controls.Add(Me.lblInfo_App_Version)
        Me.pnlAbout_T.Controls.Add(Me.Label4)
        Me.pnlAbout_T.Controls.Add(Me.lblInfo_App_Name)
        Me.pnlAbout_T.Controls.Add(Me.Label6)
        Me.pnlAbout_T.Controls.Add(Me.pbxEAMS)
        Me.pnlAbout_T.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAbout_T.Location = New System.Drawing.Point(0, 0)
        Me.pnlAbout_T.Name = "pnlAbout_T"
        Me.pnlAbout_T.Size = New System.Drawing.Size(498, 180)
        Me.pnlAbout_T.TabIndex = 6
        '
        'lblInfo_App_OS
        '
        Me.lblInfo_App_OS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo_App_OS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo_App_OS.Location = New System.Drawing.Point(127, 144)
        Me.lblInfo_App_OS.Name = "lblInfo_App_OS"
        Me.lblInfo_App_OS.Size = New System.Drawing.Size(324, 16)
        Me.lblInfo_App_OS.TabIndex = 15
        Me.lblInfo_App_OS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(28, 146)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Operating System:"
        '
        'lblInfo_App_Version
        '
        Me.lblInfo_App_Version.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo_App_Version.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo_App_Version.Location = New System.Drawing.Point(127, 120)
        Me.lblInfo_App_Version.Name = "lblInfo_App_Version"
        Me.lblInfo_App_Version.Size = New System.Drawing.Size(324, 16)
        Me.lblInfo_App_Version.TabIndex = 11
        Me.lblInfo_App_Version.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Version:"
        '
        'lblInfo_App_Name
        '
        Me.lblInfo_App_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo_App_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo_App_Name.Location = New System.Drawing.Point(127, 96)
        Me.lblInfo_App_Name.Name = "lblInfo_App_Name"
        Me.lblInfo_App_Name.Size = New System.Drawing.Size(324, 16)
        Me.lblInfo_App_Name.TabIndex = 9
        Me.lblInfo_App_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(28, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Name:"
        '
        'pbxEAMS
        '
        Me.pbxEAMS.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbxEAMS.Image = My.Resources.Resources.EAMS_Bottom_Journey
        Me.pbxEAMS.Location = New System.Drawing.Point(0, 0)
        Me.pbxEAMS.Name = "pbxEAMS"
        Me.pbxEAMS.Size = New System.Drawing.Size(498, 87)
        Me.pbxEAMS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbxEAMS.TabIndex = 2
        Me.pbxEAMS.TabStop = False
        '
        'lblAbout_Txt
        '
        Me.lblAbout_Txt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAbout_Txt.Location = New System.Drawing.Point(0, 180)
        Me.lblAbout_Txt.Name = "lblAbout_Txt"
        Me.lblAbout_Txt.Size = New System.Drawing.Size(498, 169)
        Me.lblAbout_Txt.TabIndex = 10
        Me.lblAbout_Txt.Text = "Label1"
        '
        'fAboutCALSARIX
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdOK
        Me.ClientSize = New System.Drawing.Size(498, 396)
        Me.Controls.Add(Me.lblAbout_Txt)
        Me.Controls.Add(Me.pnlAbout_T)
        Me.Controls.Add(Me.pnlAbout_B)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(504, 424)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(504, 424)
        Me.Name = "fAboutCALSARIX"
        Me.Text = "About"
        Me.pnlAbout_B.ResumeLayout(False)
        Me.pnlAbout_T.ResumeLayout(False)
        Me.pnlAbout_T.PerformLayout()
        CType(Me.pbxEAMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlAbout_B As System.Windows.Forms.Panel
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents pnlAbout_T As System.Windows.Forms.Panel
    Friend WithEvents pbxEAMS As System.Windows.Forms.PictureBox
    Friend WithEvents lblAbout_Txt As System.Windows.Forms.Label
    Friend WithEvents lblInfo_App_Version As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_App_Name As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_App_OS As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
