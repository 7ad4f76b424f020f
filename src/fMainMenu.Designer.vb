<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMainMenu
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMainMenu))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Sep01 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.SBStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.splMM = New System.Windows.Forms.SplitContainer()
        Me.rtbPost_XML = New System.Windows.Forms.RichTextBox()
        Me.ctxrtbPost = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pnlPost_R = New System.Windows.Forms.Panel()
        Me.cmbPost_MaxItems = New System.Windows.Forms.ComboBox()
        Me.lblPost_Action = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rtbResp_XML = New System.Windows.Forms.RichTextBox()
        Me.ctxrtbResp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pnl_Resp_R = New System.Windows.Forms.Panel()
        Me.cmdResp_Copy_ZoomIn = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdResp_Copy_ZoomOut = New System.Windows.Forms.Button()
        Me.lblResp_rsCount = New System.Windows.Forms.Label()
        Me.lblResp_rsCount_H = New System.Windows.Forms.Label()
        Me.lblResp_rsTotal = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblResp_rsStart = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ctxrtbPost_ImportXMLFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPost_Copy = New System.Windows.Forms.Button()
        Me.pnlPost_RT = New System.Windows.Forms.Panel()
        Me.cmdPost_Paste = New System.Windows.Forms.Button()
        Me.cmdPost_Post = New System.Windows.Forms.Button()
        Me.ctxrtbResp_SaveXMLFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl_Resp_RT = New System.Windows.Forms.Panel()
        Me.cmdResp_Copy = New System.Windows.Forms.Button()
        Me.pnlMM_T = New System.Windows.Forms.Panel()
        Me.txbUserPwd = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txbUserID = New System.Windows.Forms.TextBox()
        Me.cmdPost_TestConn = New System.Windows.Forms.Button()
        Me.pbxVALBEVEX = New System.Windows.Forms.PictureBox()
        Me.chkExtractOS_ID = New System.Windows.Forms.CheckBox()
        Me.cmbDB_Name = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txbDB_URL = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mnuFile_OpenProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_BDL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_BDL_Query = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_BDL_Query_Locations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_BDL_Sync = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_BDL_Sync_Locations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_BDL_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_Maximo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_Maximo_Query = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_Maximo_Query_Asset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_Maximo_Query_Locations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_Maximo_Sync = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_Maximo_Sync_Asset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_XMLSample_Maximo_Sync_Locations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Authentication = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Authentication_Native = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Authentication_None = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_PositionAppTopLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        CType(Me.splMM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splMM.Panel1.SuspendLayout()
        Me.splMM.Panel2.SuspendLayout()
        Me.splMM.SuspendLayout()
        Me.ctxrtbPost.SuspendLayout()
        Me.pnlPost_R.SuspendLayout()
        Me.ctxrtbResp.SuspendLayout()
        Me.pnl_Resp_R.SuspendLayout()
        Me.pnlMM_T.SuspendLayout()
        CType(Me.pbxVALBEVEX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(993, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_OpenProject, Me.ToolStripMenuItem1, Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(183, 6)
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_XMLSample, Me.mnuOptions_Sep01, Me.mnuOptions_Authentication, Me.ToolStripMenuItem2, Me.mnuOptions_PositionAppTopLeft})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuOptions_Sep01
        '
        Me.mnuOptions_Sep01.Name = "mnuOptions_Sep01"
        Me.mnuOptions_Sep01.Size = New System.Drawing.Size(186, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(186, 6)
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp_About})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SBStatus})
        Me.StatusBar.Location = New System.Drawing.Point(0, 555)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(993, 24)
        Me.StatusBar.TabIndex = 2
        Me.StatusBar.Text = "StatusStrip1"
        '
        'SBStatus
        '
        Me.SBStatus.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.SBStatus.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.SBStatus.Name = "SBStatus"
        Me.SBStatus.Size = New System.Drawing.Size(978, 19)
        Me.SBStatus.Spring = True
        Me.SBStatus.Text = "Ready."
        Me.SBStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'splMM
        '
        Me.splMM.BackColor = System.Drawing.Color.Black
        Me.splMM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splMM.Location = New System.Drawing.Point(0, 107)
        Me.splMM.Name = "splMM"
        Me.splMM.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splMM.Panel1
        '
        Me.splMM.Panel1.Controls.Add(Me.rtbPost_XML)
        Me.splMM.Panel1.Controls.Add(Me.pnlPost_R)
        '
        'splMM.Panel2
        '
        Me.splMM.Panel2.Controls.Add(Me.rtbResp_XML)
        Me.splMM.Panel2.Controls.Add(Me.pnl_Resp_R)
        Me.splMM.Size = New System.Drawing.Size(993, 448)
        Me.splMM.SplitterDistance = 201
        Me.splMM.TabIndex = 4
        '
        'rtbPost_XML
        '
        Me.rtbPost_XML.ContextMenuStrip = Me.ctxrtbPost
        Me.rtbPost_XML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbPost_XML.Location = New System.Drawing.Point(0, 0)
        Me.rtbPost_XML.Name = "rtbPost_XML"
        Me.rtbPost_XML.Size = New System.Drawing.Size(892, 201)
        Me.rtbPost_XML.TabIndex = 4
        Me.rtbPost_XML.Text = ""
        '
        'ctxrtbPost
        '
        Me.ctxrtbPost.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxrtbPost_ImportXMLFile})
        Me.ctxrtbPost.Name = "ctxrtbPost"
        Me.ctxrtbPost.Size = New System.Drawing.Size(159, 26)
        '
        'pnlPost_R
        '
        Me.pnlPost_R.BackColor = System.Drawing.Color.Black
        Me.pnlPost_R.Controls.Add(Me.cmbPost_MaxItems)
        Me.pnlPost_R.Controls.Add(Me.cmdPost_Copy)
        Me.pnlPost_R.Controls.Add(Me.pnlPost_RT)
        Me.pnlPost_R.Controls.Add(Me.cmdPost_Paste)
        Me.pnlPost_R.Controls.Add(Me.lblPost_Action)
        Me.pnlPost_R.Controls.Add(Me.Label1)
        Me.pnlPost_R.Controls.Add(Me.cmdPost_Post)
        Me.pnlPost_R.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlPost_R.Location = New System.Drawing.Point(892, 0)
        Me.pnlPost_R.Name = "pnlPost_R"
        Me.pnlPost_R.Size = New System.Drawing.Size(101, 201)
        Me.pnlPost_R.TabIndex = 0
        '
        'cmbPost_MaxItems
        '
        Me.cmbPost_MaxItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPost_MaxItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPost_MaxItems.FormattingEnabled = True
        Me.cmbPost_MaxItems.Location = New System.Drawing.Point(12, 76)
        Me.cmbPost_MaxItems.Name = "cmbPost_MaxItems"
        Me.cmbPost_MaxItems.Size = New System.Drawing.Size(75, 21)
        Me.cmbPost_MaxItems.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.cmbPost_MaxItems, "The maximum number of records to return from the query.")
        '
        'lblPost_Action
        '
        Me.lblPost_Action.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPost_Action.ForeColor = System.Drawing.Color.White
        Me.lblPost_Action.Location = New System.Drawing.Point(12, 43)
        Me.lblPost_Action.Name = "lblPost_Action"
        Me.lblPost_Action.Size = New System.Drawing.Size(75, 23)
        Me.lblPost_Action.TabIndex = 44
        Me.lblPost_Action.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblPost_Action, "The 'Action' that the XML will be performing on the Environment.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.Label1.Location = New System.Drawing.Point(12, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Action:"
        '
        'rtbResp_XML
        '
        Me.rtbResp_XML.ContextMenuStrip = Me.ctxrtbResp
        Me.rtbResp_XML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbResp_XML.Location = New System.Drawing.Point(0, 0)
        Me.rtbResp_XML.Name = "rtbResp_XML"
        Me.rtbResp_XML.Size = New System.Drawing.Size(892, 243)
        Me.rtbResp_XML.TabIndex = 3
        Me.rtbResp_XML.Text = ""
        '
        'ctxrtbResp
        '
        Me.ctxrtbResp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxrtbResp_SaveXMLFile})
        Me.ctxrtbResp.Name = "ctxrtbResp"
        Me.ctxrtbResp.Size = New System.Drawing.Size(147, 26)
        '
        'pnl_Resp_R
        '
        Me.pnl_Resp_R.BackColor = System.Drawing.Color.Black
        Me.pnl_Resp_R.Controls.Add(Me.cmdResp_Copy_ZoomIn)
        Me.pnl_Resp_R.Controls.Add(Me.Label2)
        Me.pnl_Resp_R.Controls.Add(Me.cmdResp_Copy_ZoomOut)
        Me.pnl_Resp_R.Controls.Add(Me.pnl_Resp_RT)
        Me.pnl_Resp_R.Controls.Add(Me.lblResp_rsCount)
        Me.pnl_Resp_R.Controls.Add(Me.lblResp_rsCount_H)
        Me.pnl_Resp_R.Controls.Add(Me.lblResp_rsTotal)
        Me.pnl_Resp_R.Controls.Add(Me.Label7)
        Me.pnl_Resp_R.Controls.Add(Me.lblResp_rsStart)
        Me.pnl_Resp_R.Controls.Add(Me.Label3)
        Me.pnl_Resp_R.Controls.Add(Me.cmdResp_Copy)
        Me.pnl_Resp_R.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnl_Resp_R.Location = New System.Drawing.Point(892, 0)
        Me.pnl_Resp_R.Name = "pnl_Resp_R"
        Me.pnl_Resp_R.Size = New System.Drawing.Size(101, 243)
        Me.pnl_Resp_R.TabIndex = 1
        '
        'cmdResp_Copy_ZoomIn
        '
        Me.cmdResp_Copy_ZoomIn.Enabled = False
        Me.cmdResp_Copy_ZoomIn.Location = New System.Drawing.Point(12, 159)
        Me.cmdResp_Copy_ZoomIn.Name = "cmdResp_Copy_ZoomIn"
        Me.cmdResp_Copy_ZoomIn.Size = New System.Drawing.Size(17, 23)
        Me.cmdResp_Copy_ZoomIn.TabIndex = 52
        Me.cmdResp_Copy_ZoomIn.Text = "-"
        Me.cmdResp_Copy_ZoomIn.UseVisualStyleBackColor = True
        Me.cmdResp_Copy_ZoomIn.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.Label2.Location = New System.Drawing.Point(33, 164)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Zoom"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'cmdResp_Copy_ZoomOut
        '
        Me.cmdResp_Copy_ZoomOut.Enabled = False
        Me.cmdResp_Copy_ZoomOut.Location = New System.Drawing.Point(70, 159)
        Me.cmdResp_Copy_ZoomOut.Name = "cmdResp_Copy_ZoomOut"
        Me.cmdResp_Copy_ZoomOut.Size = New System.Drawing.Size(17, 23)
        Me.cmdResp_Copy_ZoomOut.TabIndex = 50
        Me.cmdResp_Copy_ZoomOut.Text = "+"
        Me.cmdResp_Copy_ZoomOut.UseVisualStyleBackColor = True
        Me.cmdResp_Copy_ZoomOut.Visible = False
        '
        'lblResp_rsCount
        '
        Me.lblResp_rsCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResp_rsCount.ForeColor = System.Drawing.Color.White
        Me.lblResp_rsCount.Location = New System.Drawing.Point(12, 132)
        Me.lblResp_rsCount.Name = "lblResp_rsCount"
        Me.lblResp_rsCount.Size = New System.Drawing.Size(75, 23)
        Me.lblResp_rsCount.TabIndex = 48
        Me.lblResp_rsCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblResp_rsCount, "The rsCount value returned in the Response.")
        '
        'lblResp_rsCount_H
        '
        Me.lblResp_rsCount_H.AutoSize = True
        Me.lblResp_rsCount_H.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.lblResp_rsCount_H.Location = New System.Drawing.Point(12, 119)
        Me.lblResp_rsCount_H.Name = "lblResp_rsCount_H"
        Me.lblResp_rsCount_H.Size = New System.Drawing.Size(46, 13)
        Me.lblResp_rsCount_H.TabIndex = 47
        Me.lblResp_rsCount_H.Text = "rsCount:"
        '
        'lblResp_rsTotal
        '
        Me.lblResp_rsTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResp_rsTotal.ForeColor = System.Drawing.Color.White
        Me.lblResp_rsTotal.Location = New System.Drawing.Point(12, 87)
        Me.lblResp_rsTotal.Name = "lblResp_rsTotal"
        Me.lblResp_rsTotal.Size = New System.Drawing.Size(75, 23)
        Me.lblResp_rsTotal.TabIndex = 46
        Me.lblResp_rsTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblResp_rsTotal, "The rsTotal value returned in the Response.")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.Label7.Location = New System.Drawing.Point(12, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "rsTotal:"
        '
        'lblResp_rsStart
        '
        Me.lblResp_rsStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResp_rsStart.ForeColor = System.Drawing.Color.White
        Me.lblResp_rsStart.Location = New System.Drawing.Point(12, 43)
        Me.lblResp_rsStart.Name = "lblResp_rsStart"
        Me.lblResp_rsStart.Size = New System.Drawing.Size(75, 23)
        Me.lblResp_rsStart.TabIndex = 44
        Me.lblResp_rsStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblResp_rsStart, "The rsStart value returned in the Response.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.Label3.Location = New System.Drawing.Point(12, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "rsStart:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ctxrtbPost_ImportXMLFile
        '
        Me.ctxrtbPost_ImportXMLFile.Image = My.Resources.Resources.ctx_File_Import
        Me.ctxrtbPost_ImportXMLFile.Name = "ctxrtbPost_ImportXMLFile"
        Me.ctxrtbPost_ImportXMLFile.Size = New System.Drawing.Size(158, 22)
        Me.ctxrtbPost_ImportXMLFile.Text = "&Import XML File"
        '
        'cmdPost_Copy
        '
        Me.cmdPost_Copy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPost_Copy.BackgroundImage = My.Resources.Resources.Button_Grey_Light_120x31
        Me.cmdPost_Copy.Enabled = False
        Me.cmdPost_Copy.Location = New System.Drawing.Point(12, 103)
        Me.cmdPost_Copy.Name = "cmdPost_Copy"
        Me.cmdPost_Copy.Size = New System.Drawing.Size(75, 23)
        Me.cmdPost_Copy.TabIndex = 48
        Me.cmdPost_Copy.Text = "Copy"
        Me.ToolTip1.SetToolTip(Me.cmdPost_Copy, "Copy the Post text to the Clipboard.")
        Me.cmdPost_Copy.UseVisualStyleBackColor = True
        Me.cmdPost_Copy.Visible = False
        '
        'pnlPost_RT
        '
        Me.pnlPost_RT.BackgroundImage = My.Resources.Resources.Tubular_Black_1Rs
        Me.pnlPost_RT.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPost_RT.Location = New System.Drawing.Point(0, 0)
        Me.pnlPost_RT.Name = "pnlPost_RT"
        Me.pnlPost_RT.Size = New System.Drawing.Size(101, 23)
        Me.pnlPost_RT.TabIndex = 47
        '
        'cmdPost_Paste
        '
        Me.cmdPost_Paste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPost_Paste.BackgroundImage = My.Resources.Resources.Button_Grey_Light_120x31
        Me.cmdPost_Paste.Location = New System.Drawing.Point(12, 132)
        Me.cmdPost_Paste.Name = "cmdPost_Paste"
        Me.cmdPost_Paste.Size = New System.Drawing.Size(75, 23)
        Me.cmdPost_Paste.TabIndex = 46
        Me.cmdPost_Paste.Text = "Paste"
        Me.ToolTip1.SetToolTip(Me.cmdPost_Paste, "Paste XML Data from the Clipboard.")
        Me.cmdPost_Paste.UseVisualStyleBackColor = True
        '
        'cmdPost_Post
        '
        Me.cmdPost_Post.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPost_Post.BackgroundImage = My.Resources.Resources.Button_Blue_120x31
        Me.cmdPost_Post.Enabled = False
        Me.cmdPost_Post.Location = New System.Drawing.Point(12, 161)
        Me.cmdPost_Post.Name = "cmdPost_Post"
        Me.cmdPost_Post.Size = New System.Drawing.Size(75, 23)
        Me.cmdPost_Post.TabIndex = 0
        Me.cmdPost_Post.Text = "&Post"
        Me.ToolTip1.SetToolTip(Me.cmdPost_Post, "Post the XML Data.")
        Me.cmdPost_Post.UseVisualStyleBackColor = True
        '
        'ctxrtbResp_SaveXMLFile
        '
        Me.ctxrtbResp_SaveXMLFile.Enabled = False
        Me.ctxrtbResp_SaveXMLFile.Image = My.Resources.Resources.ctx_Save
        Me.ctxrtbResp_SaveXMLFile.Name = "ctxrtbResp_SaveXMLFile"
        Me.ctxrtbResp_SaveXMLFile.Size = New System.Drawing.Size(146, 22)
        Me.ctxrtbResp_SaveXMLFile.Text = "&Save XML File"
        '
        'pnl_Resp_RT
        '
        Me.pnl_Resp_RT.BackgroundImage = My.Resources.Resources.Tubular_Black_1Rs
        Me.pnl_Resp_RT.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Resp_RT.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Resp_RT.Name = "pnl_Resp_RT"
        Me.pnl_Resp_RT.Size = New System.Drawing.Size(101, 23)
        Me.pnl_Resp_RT.TabIndex = 49
        '
        'cmdResp_Copy
        '
        Me.cmdResp_Copy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdResp_Copy.BackgroundImage = My.Resources.Resources.Button_Grey_Light_120x31
        Me.cmdResp_Copy.Enabled = False
        Me.cmdResp_Copy.Location = New System.Drawing.Point(12, 203)
        Me.cmdResp_Copy.Name = "cmdResp_Copy"
        Me.cmdResp_Copy.Size = New System.Drawing.Size(75, 23)
        Me.cmdResp_Copy.TabIndex = 0
        Me.cmdResp_Copy.Text = "Copy"
        Me.ToolTip1.SetToolTip(Me.cmdResp_Copy, "Copy the Response text to the Clipboard.")
        Me.cmdResp_Copy.UseVisualStyleBackColor = True
        Me.cmdResp_Copy.Visible = False
        '
        'pnlMM_T
        '
        Me.pnlMM_T.BackgroundImage = My.Resources.Resources.Tubular_Black_3Rs
        Me.pnlMM_T.Controls.Add(Me.txbUserPwd)
        Me.pnlMM_T.Controls.Add(Me.Label8)
        Me.pnlMM_T.Controls.Add(Me.Label6)
        Me.pnlMM_T.Controls.Add(Me.txbUserID)
        Me.pnlMM_T.Controls.Add(Me.cmdPost_TestConn)
        Me.pnlMM_T.Controls.Add(Me.pbxVALBEVEX)
        Me.pnlMM_T.Controls.Add(Me.chkExtractOS_ID)
        Me.pnlMM_T.Controls.Add(Me.cmbDB_Name)
        Me.pnlMM_T.Controls.Add(Me.Label5)
        Me.pnlMM_T.Controls.Add(Me.txbDB_URL)
        Me.pnlMM_T.Controls.Add(Me.Label4)
        Me.pnlMM_T.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMM_T.Location = New System.Drawing.Point(0, 24)
        Me.pnlMM_T.Name = "pnlMM_T"
        Me.pnlMM_T.Size = New System.Drawing.Size(993, 83)
        Me.pnlMM_T.TabIndex = 3
        '
        'txbUserPwd
        '
        Me.txbUserPwd.Location = New System.Drawing.Point(682, 50)
        Me.txbUserPwd.Name = "txbUserPwd"
        Me.txbUserPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txbUserPwd.Size = New System.Drawing.Size(139, 20)
        Me.txbUserPwd.TabIndex = 528
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.Label8.Location = New System.Drawing.Point(613, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 527
        Me.Label8.Text = "Password:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.Label6.Location = New System.Drawing.Point(613, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 526
        Me.Label6.Text = "User Name:"
        '
        'txbUserID
        '
        Me.txbUserID.Location = New System.Drawing.Point(682, 21)
        Me.txbUserID.Name = "txbUserID"
        Me.txbUserID.Size = New System.Drawing.Size(139, 20)
        Me.txbUserID.TabIndex = 524
        Me.txbUserID.Text = "mxintadm"
        '
        'cmdPost_TestConn
        '
        Me.cmdPost_TestConn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPost_TestConn.BackgroundImage = My.Resources.Resources.Button_Grey_Light_120x31
        Me.cmdPost_TestConn.Enabled = False
        Me.cmdPost_TestConn.Location = New System.Drawing.Point(509, 20)
        Me.cmdPost_TestConn.Name = "cmdPost_TestConn"
        Me.cmdPost_TestConn.Size = New System.Drawing.Size(95, 23)
        Me.cmdPost_TestConn.TabIndex = 523
        Me.cmdPost_TestConn.Text = "Test Connection"
        Me.ToolTip1.SetToolTip(Me.cmdPost_TestConn, "Test the Connection")
        Me.cmdPost_TestConn.UseVisualStyleBackColor = True
        Me.cmdPost_TestConn.Visible = False
        '
        'pbxVALBEVEX
        '
        Me.pbxVALBEVEX.Dock = System.Windows.Forms.DockStyle.Right
        Me.pbxVALBEVEX.Image = My.Resources.Resources.VALBEVEX_Bottom_Journey
        Me.pbxVALBEVEX.Location = New System.Drawing.Point(832, 0)
        Me.pbxVALBEVEX.Name = "pbxVALBEVEX"
        Me.pbxVALBEVEX.Size = New System.Drawing.Size(161, 83)
        Me.pbxVALBEVEX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxVALBEVEX.TabIndex = 522
        Me.pbxVALBEVEX.TabStop = False
        '
        'chkExtractOS_ID
        '
        Me.chkExtractOS_ID.AutoSize = True
        Me.chkExtractOS_ID.BackColor = System.Drawing.Color.Black
        Me.chkExtractOS_ID.Checked = True
        Me.chkExtractOS_ID.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExtractOS_ID.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.chkExtractOS_ID.Location = New System.Drawing.Point(509, 52)
        Me.chkExtractOS_ID.Name = "chkExtractOS_ID"
        Me.chkExtractOS_ID.Size = New System.Drawing.Size(91, 17)
        Me.chkExtractOS_ID.TabIndex = 521
        Me.chkExtractOS_ID.Text = "Extract OS ID"
        Me.ToolTip1.SetToolTip(Me.chkExtractOS_ID, "Extract the Object Structure ID from within the XML to be Posted.")
        Me.chkExtractOS_ID.UseVisualStyleBackColor = False
        '
        'cmbDB_Name
        '
        Me.cmbDB_Name.FormattingEnabled = True
        Me.cmbDB_Name.Location = New System.Drawing.Point(176, 21)
        Me.cmbDB_Name.Name = "cmbDB_Name"
        Me.cmbDB_Name.Size = New System.Drawing.Size(327, 21)
        Me.cmbDB_Name.TabIndex = 520
        Me.ToolTip1.SetToolTip(Me.cmbDB_Name, "The Environment Name.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.Label5.Location = New System.Drawing.Point(12, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 13)
        Me.Label5.TabIndex = 519
        Me.Label5.Text = "Environment Name:"
        '
        'txbDB_URL
        '
        Me.txbDB_URL.Location = New System.Drawing.Point(176, 50)
        Me.txbDB_URL.Name = "txbDB_URL"
        Me.txbDB_URL.Size = New System.Drawing.Size(327, 20)
        Me.txbDB_URL.TabIndex = 518
        Me.ToolTip1.SetToolTip(Me.txbDB_URL, "The Environment Name's URL and the Name of the Object Structure.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.Label4.Location = New System.Drawing.Point(12, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(158, 13)
        Me.Label4.TabIndex = 517
        Me.Label4.Text = "Environment URL \ OS ID:"
        '
        'mnuFile_OpenProject
        '
        Me.mnuFile_OpenProject.Image = My.Resources.Resources.ctx_OpenFile
        Me.mnuFile_OpenProject.Name = "mnuFile_OpenProject"
        Me.mnuFile_OpenProject.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuFile_OpenProject.Size = New System.Drawing.Size(186, 22)
        Me.mnuFile_OpenProject.Text = "Open Project"
        '
        'mnuFile_Exit
        '
        Me.mnuFile_Exit.Image = My.Resources.Resources.ctx_Exit
        Me.mnuFile_Exit.Name = "mnuFile_Exit"
        Me.mnuFile_Exit.Size = New System.Drawing.Size(186, 22)
        Me.mnuFile_Exit.Text = "&Exit"
        '
        'mnuOptions_XMLSample
        '
        Me.mnuOptions_XMLSample.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_XMLSample_BDL, Me.mnuOptions_XMLSample_Maximo})
        Me.mnuOptions_XMLSample.Image = My.Resources.Resources.ctx_OpenFile
        Me.mnuOptions_XMLSample.Name = "mnuOptions_XMLSample"
        Me.mnuOptions_XMLSample.Size = New System.Drawing.Size(189, 22)
        Me.mnuOptions_XMLSample.Text = "&XML Sample"
        '
        'mnuOptions_XMLSample_BDL
        '
        Me.mnuOptions_XMLSample_BDL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_XMLSample_BDL_Query, Me.mnuOptions_XMLSample_BDL_Sync, Me.mnuOptions_XMLSample_BDL_Delete})
        Me.mnuOptions_XMLSample_BDL.Name = "mnuOptions_XMLSample_BDL"
        Me.mnuOptions_XMLSample_BDL.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_BDL.Text = "&BDL"
        '
        'mnuOptions_XMLSample_BDL_Query
        '
        Me.mnuOptions_XMLSample_BDL_Query.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_XMLSample_BDL_Query_Locations})
        Me.mnuOptions_XMLSample_BDL_Query.Image = My.Resources.Resources.ctx_information
        Me.mnuOptions_XMLSample_BDL_Query.Name = "mnuOptions_XMLSample_BDL_Query"
        Me.mnuOptions_XMLSample_BDL_Query.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_BDL_Query.Text = "&Query"
        '
        'mnuOptions_XMLSample_BDL_Query_Locations
        '
        Me.mnuOptions_XMLSample_BDL_Query_Locations.Image = My.Resources.Resources.ctx_OpenFile
        Me.mnuOptions_XMLSample_BDL_Query_Locations.Name = "mnuOptions_XMLSample_BDL_Query_Locations"
        Me.mnuOptions_XMLSample_BDL_Query_Locations.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_BDL_Query_Locations.Text = "&Locations"
        '
        'mnuOptions_XMLSample_BDL_Sync
        '
        Me.mnuOptions_XMLSample_BDL_Sync.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_XMLSample_BDL_Sync_Locations})
        Me.mnuOptions_XMLSample_BDL_Sync.Image = My.Resources.Resources.ctx_Add
        Me.mnuOptions_XMLSample_BDL_Sync.Name = "mnuOptions_XMLSample_BDL_Sync"
        Me.mnuOptions_XMLSample_BDL_Sync.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_BDL_Sync.Text = "&Sync"
        '
        'mnuOptions_XMLSample_BDL_Sync_Locations
        '
        Me.mnuOptions_XMLSample_BDL_Sync_Locations.Image = My.Resources.Resources.ctx_OpenFile
        Me.mnuOptions_XMLSample_BDL_Sync_Locations.Name = "mnuOptions_XMLSample_BDL_Sync_Locations"
        Me.mnuOptions_XMLSample_BDL_Sync_Locations.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_BDL_Sync_Locations.Text = "&Locations"
        '
        'mnuOptions_XMLSample_BDL_Delete
        '
        Me.mnuOptions_XMLSample_BDL_Delete.Image = My.Resources.Resources.ctx_Delete
        Me.mnuOptions_XMLSample_BDL_Delete.Name = "mnuOptions_XMLSample_BDL_Delete"
        Me.mnuOptions_XMLSample_BDL_Delete.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_BDL_Delete.Text = "&Delete"
        '
        'mnuOptions_XMLSample_Maximo
        '
        Me.mnuOptions_XMLSample_Maximo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_XMLSample_Maximo_Query, Me.mnuOptions_XMLSample_Maximo_Sync})
        Me.mnuOptions_XMLSample_Maximo.Name = "mnuOptions_XMLSample_Maximo"
        Me.mnuOptions_XMLSample_Maximo.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_Maximo.Text = "&Maximo"
        '
        'mnuOptions_XMLSample_Maximo_Query
        '
        Me.mnuOptions_XMLSample_Maximo_Query.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_XMLSample_Maximo_Query_Asset, Me.mnuOptions_XMLSample_Maximo_Query_Locations})
        Me.mnuOptions_XMLSample_Maximo_Query.Image = My.Resources.Resources.ctx_information
        Me.mnuOptions_XMLSample_Maximo_Query.Name = "mnuOptions_XMLSample_Maximo_Query"
        Me.mnuOptions_XMLSample_Maximo_Query.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_Maximo_Query.Text = "&Query"
        '
        'mnuOptions_XMLSample_Maximo_Query_Asset
        '
        Me.mnuOptions_XMLSample_Maximo_Query_Asset.Image = My.Resources.Resources.ctx_OpenFile
        Me.mnuOptions_XMLSample_Maximo_Query_Asset.Name = "mnuOptions_XMLSample_Maximo_Query_Asset"
        Me.mnuOptions_XMLSample_Maximo_Query_Asset.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_Maximo_Query_Asset.Text = "&Asset"
        '
        'mnuOptions_XMLSample_Maximo_Query_Locations
        '
        Me.mnuOptions_XMLSample_Maximo_Query_Locations.Image = My.Resources.Resources.ctx_OpenFile
        Me.mnuOptions_XMLSample_Maximo_Query_Locations.Name = "mnuOptions_XMLSample_Maximo_Query_Locations"
        Me.mnuOptions_XMLSample_Maximo_Query_Locations.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_Maximo_Query_Locations.Text = "&Locations"
        '
        'mnuOptions_XMLSample_Maximo_Sync
        '
        Me.mnuOptions_XMLSample_Maximo_Sync.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_XMLSample_Maximo_Sync_Asset, Me.mnuOptions_XMLSample_Maximo_Sync_Locations})
        Me.mnuOptions_XMLSample_Maximo_Sync.Image = My.Resources.Resources.ctx_Add
        Me.mnuOptions_XMLSample_Maximo_Sync.Name = "mnuOptions_XMLSample_Maximo_Sync"
        Me.mnuOptions_XMLSample_Maximo_Sync.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_Maximo_Sync.Text = "&Sync"
        '
        'mnuOptions_XMLSample_Maximo_Sync_Asset
        '
        Me.mnuOptions_XMLSample_Maximo_Sync_Asset.Image = My.Resources.Resources.ctx_OpenFile
        Me.mnuOptions_XMLSample_Maximo_Sync_Asset.Name = "mnuOptions_XMLSample_Maximo_Sync_Asset"
        Me.mnuOptions_XMLSample_Maximo_Sync_Asset.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_Maximo_Sync_Asset.Text = "&Asset"
        '
        'mnuOptions_XMLSample_Maximo_Sync_Locations
        '
        Me.mnuOptions_XMLSample_Maximo_Sync_Locations.Image = My.Resources.Resources.ctx_OpenFile
        Me.mnuOptions_XMLSample_Maximo_Sync_Locations.Name = "mnuOptions_XMLSample_Maximo_Sync_Locations"
        Me.mnuOptions_XMLSample_Maximo_Sync_Locations.Size = New System.Drawing.Size(152, 22)
        Me.mnuOptions_XMLSample_Maximo_Sync_Locations.Text = "&Locations"
        '
        'mnuOptions_Authentication
        '
        Me.mnuOptions_Authentication.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_Authentication_Native, Me.mnuOptions_Authentication_None})
        Me.mnuOptions_Authentication.Image = My.Resources.Resources.ctx_Authentication
        Me.mnuOptions_Authentication.Name = "mnuOptions_Authentication"
        Me.mnuOptions_Authentication.Size = New System.Drawing.Size(189, 22)
        Me.mnuOptions_Authentication.Text = "&Authentication"
        '
        'mnuOptions_Authentication_Native
        '
        Me.mnuOptions_Authentication_Native.Checked = True
        Me.mnuOptions_Authentication_Native.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuOptions_Authentication_Native.Name = "mnuOptions_Authentication_Native"
        Me.mnuOptions_Authentication_Native.Size = New System.Drawing.Size(108, 22)
        Me.mnuOptions_Authentication_Native.Text = "N&ative"
        '
        'mnuOptions_Authentication_None
        '
        Me.mnuOptions_Authentication_None.Name = "mnuOptions_Authentication_None"
        Me.mnuOptions_Authentication_None.Size = New System.Drawing.Size(108, 22)
        Me.mnuOptions_Authentication_None.Text = "N&one"
        '
        'mnuOptions_PositionAppTopLeft
        '
        Me.mnuOptions_PositionAppTopLeft.Image = My.Resources.Resources.ctx_Monitor
        Me.mnuOptions_PositionAppTopLeft.Name = "mnuOptions_PositionAppTopLeft"
        Me.mnuOptions_PositionAppTopLeft.Size = New System.Drawing.Size(189, 22)
        Me.mnuOptions_PositionAppTopLeft.Text = "Position App Top &Left"
        '
        'mnuHelp_About
        '
        Me.mnuHelp_About.Image = My.Resources.Resources.ctx_Help
        Me.mnuHelp_About.Name = "mnuHelp_About"
        Me.mnuHelp_About.Size = New System.Drawing.Size(107, 22)
        Me.mnuHelp_About.Text = "&About"
        '
        'fMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(993, 579)
        Me.Controls.Add(Me.splMM)
        Me.Controls.Add(Me.pnlMM_T)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(1009, 617)
        Me.Name = "fMainMenu"
        Me.Text = "BRAID-BPM - by Alex Carter"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.splMM.Panel1.ResumeLayout(False)
        Me.splMM.Panel2.ResumeLayout(False)
        CType(Me.splMM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splMM.ResumeLayout(False)
        Me.ctxrtbPost.ResumeLayout(False)
        Me.pnlPost_R.ResumeLayout(False)
        Me.pnlPost_R.PerformLayout()
        Me.ctxrtbResp.ResumeLayout(False)
        Me.pnl_Resp_R.ResumeLayout(False)
        Me.pnl_Resp_R.PerformLayout()
        Me.pnlMM_T.ResumeLayout(False)
        Me.pnlMM_T.PerformLayout()
        CType(Me.pbxVALBEVEX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents SBStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlMM_T As System.Windows.Forms.Panel
    Friend WithEvents splMM As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlPost_R As System.Windows.Forms.Panel
    Friend WithEvents cmdPost_Post As System.Windows.Forms.Button
    Friend WithEvents lblPost_Action As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnl_Resp_R As System.Windows.Forms.Panel
    Friend WithEvents lblResp_rsStart As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdResp_Copy As System.Windows.Forms.Button
    Friend WithEvents chkExtractOS_ID As System.Windows.Forms.CheckBox
    Friend WithEvents cmbDB_Name As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txbDB_URL As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pbxVALBEVEX As System.Windows.Forms.PictureBox
    Friend WithEvents cmdPost_Paste As System.Windows.Forms.Button
    Friend WithEvents lblResp_rsCount As System.Windows.Forms.Label
    Friend WithEvents lblResp_rsCount_H As System.Windows.Forms.Label
    Friend WithEvents lblResp_rsTotal As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuFile_OpenProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pnlPost_RT As System.Windows.Forms.Panel
    Friend WithEvents pnl_Resp_RT As System.Windows.Forms.Panel
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPost_TestConn As System.Windows.Forms.Button
    Friend WithEvents cmdResp_Copy_ZoomOut As System.Windows.Forms.Button
    Friend WithEvents cmdResp_Copy_ZoomIn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rtbResp_XML As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPost_XML As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdPost_Copy As System.Windows.Forms.Button
    Friend WithEvents mnuOptions_Sep01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptions_PositionAppTopLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxrtbPost As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxrtbResp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxrtbPost_ImportXMLFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxrtbResp_SaveXMLFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txbUserID As System.Windows.Forms.TextBox
    Friend WithEvents txbUserPwd As System.Windows.Forms.TextBox
    Friend WithEvents mnuOptions_XMLSample_BDL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_BDL_Query As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_BDL_Query_Locations As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_BDL_Sync As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_Maximo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_BDL_Sync_Locations As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_Maximo_Query As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_Maximo_Query_Locations As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_Maximo_Sync As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_Maximo_Sync_Locations As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_Maximo_Query_Asset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_XMLSample_Maximo_Sync_Asset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbPost_MaxItems As System.Windows.Forms.ComboBox
    Friend WithEvents mnuOptions_Authentication As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Authentication_Native As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Authentication_None As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptions_XMLSample_BDL_Delete As System.Windows.Forms.ToolStripMenuItem

End Class
