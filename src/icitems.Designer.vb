<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class icitems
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(icitems))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.GeneralLedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CompanyProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BranchLocationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.UsersManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserAccountsRestrictionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.cmdPrvw = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.findbrand = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.finditem = New System.Windows.Forms.TextBox
        Me.Find_Now = New System.Windows.Forms.Button
        Me.FindStr = New System.Windows.Forms.TextBox
        Me.GridFind = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdExt = New System.Windows.Forms.Button
        Me.cmdRev = New System.Windows.Forms.Button
        Me.cmdDel = New System.Windows.Forms.Button
        Me.cmdEdt = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdSav = New System.Windows.Forms.Button
        Me.Cntr = New System.Windows.Forms.Panel
        Me.PictClear = New System.Windows.Forms.Button
        Me.PictDownload = New System.Windows.Forms.Button
        Me.PictPick = New System.Windows.Forms.Button
        Me.PictPaste = New System.Windows.Forms.Button
        Me.itempict = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.purcprice = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.saleprice = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.staxpct = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ctrlcode = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ctrldesc = New System.Windows.Forms.ComboBox
        Me.manufcode = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.manufdesc = New System.Windows.Forms.ComboBox
        Me.itemtypecode = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.itemtypedesc = New System.Windows.Forms.ComboBox
        Me.catecode = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.catedesc = New System.Windows.Forms.ComboBox
        Me.brandcode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.branddesc = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtpacksize = New System.Windows.Forms.Label
        Me.packsize = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.pkngunit = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.reordlevel = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.maxstock = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.minstock = New System.Windows.Forms.TextBox
        Me.inactuser = New System.Windows.Forms.TextBox
        Me.inactdate = New System.Windows.Forms.TextBox
        Me.Inactive = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.itemdesc = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.itemcode = New System.Windows.Forms.TextBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.measunit = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.MenuStrip.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Cntr.SuspendLayout()
        CType(Me.itempict, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.Lavender
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneralLedgerToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1224, 24)
        Me.MenuStrip.TabIndex = 144
        Me.MenuStrip.Text = "MenuStrip"
        '
        'GeneralLedgerToolStripMenuItem
        '
        Me.GeneralLedgerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompanyProfileToolStripMenuItem, Me.BranchLocationsToolStripMenuItem, Me.ToolStripSeparator7, Me.UsersManagementToolStripMenuItem, Me.UserAccountsRestrictionToolStripMenuItem, Me.ToolStripSeparator8, Me.ExitToolStripMenuItem2})
        Me.GeneralLedgerToolStripMenuItem.Name = "GeneralLedgerToolStripMenuItem"
        Me.GeneralLedgerToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.GeneralLedgerToolStripMenuItem.Text = "&File"
        '
        'CompanyProfileToolStripMenuItem
        '
        Me.CompanyProfileToolStripMenuItem.Name = "CompanyProfileToolStripMenuItem"
        Me.CompanyProfileToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CompanyProfileToolStripMenuItem.Text = "Export to Excel"
        '
        'BranchLocationsToolStripMenuItem
        '
        Me.BranchLocationsToolStripMenuItem.Name = "BranchLocationsToolStripMenuItem"
        Me.BranchLocationsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BranchLocationsToolStripMenuItem.Text = "Export to PDF"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(149, 6)
        '
        'UsersManagementToolStripMenuItem
        '
        Me.UsersManagementToolStripMenuItem.Name = "UsersManagementToolStripMenuItem"
        Me.UsersManagementToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UsersManagementToolStripMenuItem.Text = "Print Preview"
        '
        'UserAccountsRestrictionToolStripMenuItem
        '
        Me.UserAccountsRestrictionToolStripMenuItem.Name = "UserAccountsRestrictionToolStripMenuItem"
        Me.UserAccountsRestrictionToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UserAccountsRestrictionToolStripMenuItem.Text = "Print to Printer"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(149, 6)
        '
        'ExitToolStripMenuItem2
        '
        Me.ExitToolStripMenuItem2.Name = "ExitToolStripMenuItem2"
        Me.ExitToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem2.Text = "E&xit"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(38, 20)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.ToolStrip)
        Me.Panel2.Controls.Add(Me.findbrand)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.finditem)
        Me.Panel2.Controls.Add(Me.Find_Now)
        Me.Panel2.Controls.Add(Me.FindStr)
        Me.Panel2.Controls.Add(Me.GridFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(346, 474)
        Me.Panel2.TabIndex = 145
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrvw, Me.ToolStripSeparator3, Me.ToolStripButton5})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(346, 38)
        Me.ToolStrip.TabIndex = 163
        Me.ToolStrip.TabStop = True
        Me.ToolStrip.Text = "ToolStrip"
        '
        'cmdPrvw
        '
        Me.cmdPrvw.Image = CType(resources.GetObject("cmdPrvw.Image"), System.Drawing.Image)
        Me.cmdPrvw.ImageTransparentColor = System.Drawing.Color.Black
        Me.cmdPrvw.Name = "cmdPrvw"
        Me.cmdPrvw.Size = New System.Drawing.Size(52, 35)
        Me.cmdPrvw.Tag = "F01-08"
        Me.cmdPrvw.Text = "&Preview"
        Me.cmdPrvw.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.AutoSize = False
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(40, 33)
        Me.ToolStripButton5.Tag = "F01-03"
        Me.ToolStripButton5.Text = "&Close"
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'findbrand
        '
        Me.findbrand.BackColor = System.Drawing.SystemColors.Info
        Me.findbrand.Location = New System.Drawing.Point(112, 437)
        Me.findbrand.Name = "findbrand"
        Me.findbrand.Size = New System.Drawing.Size(96, 20)
        Me.findbrand.TabIndex = 162
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(65, 441)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 161
        Me.Label9.Text = "Brand :"
        '
        'finditem
        '
        Me.finditem.BackColor = System.Drawing.SystemColors.Info
        Me.finditem.Location = New System.Drawing.Point(10, 412)
        Me.finditem.Name = "finditem"
        Me.finditem.Size = New System.Drawing.Size(96, 20)
        Me.finditem.TabIndex = 59
        '
        'Find_Now
        '
        Me.Find_Now.Location = New System.Drawing.Point(276, 438)
        Me.Find_Now.Name = "Find_Now"
        Me.Find_Now.Size = New System.Drawing.Size(64, 23)
        Me.Find_Now.TabIndex = 58
        Me.Find_Now.Text = "Find_Now"
        Me.Find_Now.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Find_Now.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Find_Now.UseVisualStyleBackColor = True
        '
        'FindStr
        '
        Me.FindStr.BackColor = System.Drawing.SystemColors.Info
        Me.FindStr.Location = New System.Drawing.Point(112, 412)
        Me.FindStr.Name = "FindStr"
        Me.FindStr.Size = New System.Drawing.Size(228, 20)
        Me.FindStr.TabIndex = 57
        '
        'GridFind
        '
        Me.GridFind.AllowUserToAddRows = False
        Me.GridFind.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridFind.Location = New System.Drawing.Point(8, 49)
        Me.GridFind.Name = "GridFind"
        Me.GridFind.Size = New System.Drawing.Size(332, 357)
        Me.GridFind.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Lavender
        Me.Panel1.Controls.Add(Me.cmdExt)
        Me.Panel1.Controls.Add(Me.cmdRev)
        Me.Panel1.Controls.Add(Me.cmdDel)
        Me.Panel1.Controls.Add(Me.cmdEdt)
        Me.Panel1.Controls.Add(Me.cmdNew)
        Me.Panel1.Controls.Add(Me.cmdSav)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(346, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(878, 43)
        Me.Panel1.TabIndex = 147
        '
        'cmdExt
        '
        Me.cmdExt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExt.Image = CType(resources.GetObject("cmdExt.Image"), System.Drawing.Image)
        Me.cmdExt.Location = New System.Drawing.Point(826, 4)
        Me.cmdExt.Name = "cmdExt"
        Me.cmdExt.Size = New System.Drawing.Size(44, 35)
        Me.cmdExt.TabIndex = 90
        Me.cmdExt.Text = "&Clos"
        Me.cmdExt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdExt.UseVisualStyleBackColor = True
        '
        'cmdRev
        '
        Me.cmdRev.Image = CType(resources.GetObject("cmdRev.Image"), System.Drawing.Image)
        Me.cmdRev.Location = New System.Drawing.Point(142, 4)
        Me.cmdRev.Name = "cmdRev"
        Me.cmdRev.Size = New System.Drawing.Size(44, 35)
        Me.cmdRev.TabIndex = 4
        Me.cmdRev.Text = "&Can"
        Me.cmdRev.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRev.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRev.UseVisualStyleBackColor = True
        '
        'cmdDel
        '
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(188, 4)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(44, 35)
        Me.cmdDel.TabIndex = 5
        Me.cmdDel.Text = "&Del"
        Me.cmdDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdDel.UseVisualStyleBackColor = True
        '
        'cmdEdt
        '
        Me.cmdEdt.Image = CType(resources.GetObject("cmdEdt.Image"), System.Drawing.Image)
        Me.cmdEdt.Location = New System.Drawing.Point(49, 4)
        Me.cmdEdt.Name = "cmdEdt"
        Me.cmdEdt.Size = New System.Drawing.Size(44, 35)
        Me.cmdEdt.TabIndex = 1
        Me.cmdEdt.Text = "&Edt"
        Me.cmdEdt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEdt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdEdt.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(4, 4)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(44, 35)
        Me.cmdNew.TabIndex = 0
        Me.cmdNew.Text = "&New"
        Me.cmdNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdSav
        '
        Me.cmdSav.Image = CType(resources.GetObject("cmdSav.Image"), System.Drawing.Image)
        Me.cmdSav.Location = New System.Drawing.Point(96, 4)
        Me.cmdSav.Name = "cmdSav"
        Me.cmdSav.Size = New System.Drawing.Size(44, 35)
        Me.cmdSav.TabIndex = 3
        Me.cmdSav.Text = "&Sav"
        Me.cmdSav.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSav.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSav.UseVisualStyleBackColor = True
        '
        'Cntr
        '
        Me.Cntr.BackColor = System.Drawing.Color.White
        Me.Cntr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cntr.Controls.Add(Me.PictClear)
        Me.Cntr.Controls.Add(Me.PictDownload)
        Me.Cntr.Controls.Add(Me.PictPick)
        Me.Cntr.Controls.Add(Me.PictPaste)
        Me.Cntr.Controls.Add(Me.itempict)
        Me.Cntr.Controls.Add(Me.GroupBox2)
        Me.Cntr.Controls.Add(Me.GroupBox4)
        Me.Cntr.Controls.Add(Me.GroupBox3)
        Me.Cntr.Controls.Add(Me.GroupBox1)
        Me.Cntr.Controls.Add(Me.inactuser)
        Me.Cntr.Controls.Add(Me.inactdate)
        Me.Cntr.Controls.Add(Me.Inactive)
        Me.Cntr.Controls.Add(Me.Label5)
        Me.Cntr.Controls.Add(Me.itemdesc)
        Me.Cntr.Controls.Add(Me.Label2)
        Me.Cntr.Controls.Add(Me.itemcode)
        Me.Cntr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cntr.Location = New System.Drawing.Point(346, 67)
        Me.Cntr.Name = "Cntr"
        Me.Cntr.Size = New System.Drawing.Size(878, 431)
        Me.Cntr.TabIndex = 148
        '
        'PictClear
        '
        Me.PictClear.Location = New System.Drawing.Point(545, 5)
        Me.PictClear.Name = "PictClear"
        Me.PictClear.Size = New System.Drawing.Size(51, 35)
        Me.PictClear.TabIndex = 271
        Me.PictClear.Text = "Clear Picture"
        Me.PictClear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PictClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PictClear.UseVisualStyleBackColor = True
        Me.PictClear.Visible = False
        '
        'PictDownload
        '
        Me.PictDownload.Image = CType(resources.GetObject("PictDownload.Image"), System.Drawing.Image)
        Me.PictDownload.Location = New System.Drawing.Point(792, 71)
        Me.PictDownload.Name = "PictDownload"
        Me.PictDownload.Size = New System.Drawing.Size(72, 35)
        Me.PictDownload.TabIndex = 270
        Me.PictDownload.Text = "&Download"
        Me.PictDownload.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PictDownload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PictDownload.UseVisualStyleBackColor = True
        Me.PictDownload.Visible = False
        '
        'PictPick
        '
        Me.PictPick.Image = CType(resources.GetObject("PictPick.Image"), System.Drawing.Image)
        Me.PictPick.Location = New System.Drawing.Point(792, 5)
        Me.PictPick.Name = "PictPick"
        Me.PictPick.Size = New System.Drawing.Size(72, 35)
        Me.PictPick.TabIndex = 269
        Me.PictPick.Text = "&Pick Picture"
        Me.PictPick.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PictPick.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PictPick.UseVisualStyleBackColor = True
        Me.PictPick.Visible = False
        '
        'PictPaste
        '
        Me.PictPaste.Location = New System.Drawing.Point(545, 76)
        Me.PictPaste.Name = "PictPaste"
        Me.PictPaste.Size = New System.Drawing.Size(51, 35)
        Me.PictPaste.TabIndex = 268
        Me.PictPaste.Text = "Paste Picture"
        Me.PictPaste.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PictPaste.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PictPaste.UseVisualStyleBackColor = True
        Me.PictPaste.Visible = False
        '
        'itempict
        '
        Me.itempict.BackColor = System.Drawing.Color.WhiteSmoke
        Me.itempict.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.itempict.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.itempict.Enabled = False
        Me.itempict.Location = New System.Drawing.Point(602, 5)
        Me.itempict.Name = "itempict"
        Me.itempict.Size = New System.Drawing.Size(184, 106)
        Me.itempict.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.itempict.TabIndex = 267
        Me.itempict.TabStop = False
        Me.itempict.Visible = False
        Me.itempict.WaitOnLoad = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.purcprice)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.saleprice)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.staxpct)
        Me.GroupBox2.Location = New System.Drawing.Point(226, 293)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(196, 110)
        Me.GroupBox2.TabIndex = 264
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Default Rate"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 263
        Me.Label1.Text = "Purchase Rate"
        '
        'purcprice
        '
        Me.purcprice.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.purcprice.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.purcprice.BackColor = System.Drawing.Color.White
        Me.purcprice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.purcprice.Location = New System.Drawing.Point(93, 48)
        Me.purcprice.MaxLength = 20
        Me.purcprice.Name = "purcprice"
        Me.purcprice.Size = New System.Drawing.Size(99, 22)
        Me.purcprice.TabIndex = 262
        Me.purcprice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 13)
        Me.Label15.TabIndex = 261
        Me.Label15.Text = "Selling Price"
        '
        'saleprice
        '
        Me.saleprice.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.saleprice.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.saleprice.BackColor = System.Drawing.Color.White
        Me.saleprice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saleprice.Location = New System.Drawing.Point(93, 78)
        Me.saleprice.MaxLength = 20
        Me.saleprice.Name = "saleprice"
        Me.saleprice.Size = New System.Drawing.Size(99, 22)
        Me.saleprice.TabIndex = 260
        Me.saleprice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 257
        Me.Label10.Text = "Sales Tax %"
        '
        'staxpct
        '
        Me.staxpct.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.staxpct.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.staxpct.BackColor = System.Drawing.Color.White
        Me.staxpct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.staxpct.Location = New System.Drawing.Point(93, 19)
        Me.staxpct.MaxLength = 20
        Me.staxpct.Name = "staxpct"
        Me.staxpct.Size = New System.Drawing.Size(99, 22)
        Me.staxpct.TabIndex = 256
        Me.staxpct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.White
        Me.GroupBox4.Controls.Add(Me.ctrlcode)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.ctrldesc)
        Me.GroupBox4.Controls.Add(Me.manufcode)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.manufdesc)
        Me.GroupBox4.Controls.Add(Me.itemtypecode)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.itemtypedesc)
        Me.GroupBox4.Controls.Add(Me.catecode)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.catedesc)
        Me.GroupBox4.Controls.Add(Me.brandcode)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.branddesc)
        Me.GroupBox4.Location = New System.Drawing.Point(462, 160)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(402, 165)
        Me.GroupBox4.TabIndex = 266
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Item Characteristics"
        '
        'ctrlcode
        '
        Me.ctrlcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ctrlcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.ctrlcode.BackColor = System.Drawing.Color.White
        Me.ctrlcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctrlcode.Location = New System.Drawing.Point(359, 129)
        Me.ctrlcode.MaxLength = 20
        Me.ctrlcode.Name = "ctrlcode"
        Me.ctrlcode.ReadOnly = True
        Me.ctrlcode.Size = New System.Drawing.Size(36, 22)
        Me.ctrlcode.TabIndex = 262
        Me.ctrlcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(16, 134)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 261
        Me.Label19.Text = "Account Set :"
        '
        'ctrldesc
        '
        Me.ctrldesc.BackColor = System.Drawing.Color.White
        Me.ctrldesc.FormattingEnabled = True
        Me.ctrldesc.Location = New System.Drawing.Point(95, 130)
        Me.ctrldesc.Name = "ctrldesc"
        Me.ctrldesc.Size = New System.Drawing.Size(258, 21)
        Me.ctrldesc.TabIndex = 260
        '
        'manufcode
        '
        Me.manufcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.manufcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.manufcode.BackColor = System.Drawing.Color.White
        Me.manufcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.manufcode.Location = New System.Drawing.Point(359, 98)
        Me.manufcode.MaxLength = 20
        Me.manufcode.Name = "manufcode"
        Me.manufcode.ReadOnly = True
        Me.manufcode.Size = New System.Drawing.Size(36, 22)
        Me.manufcode.TabIndex = 259
        Me.manufcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "Manufacturer :"
        '
        'manufdesc
        '
        Me.manufdesc.BackColor = System.Drawing.Color.White
        Me.manufdesc.FormattingEnabled = True
        Me.manufdesc.Location = New System.Drawing.Point(95, 99)
        Me.manufdesc.Name = "manufdesc"
        Me.manufdesc.Size = New System.Drawing.Size(258, 21)
        Me.manufdesc.TabIndex = 257
        '
        'itemtypecode
        '
        Me.itemtypecode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.itemtypecode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.itemtypecode.BackColor = System.Drawing.Color.White
        Me.itemtypecode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemtypecode.Location = New System.Drawing.Point(360, 44)
        Me.itemtypecode.MaxLength = 20
        Me.itemtypecode.Name = "itemtypecode"
        Me.itemtypecode.ReadOnly = True
        Me.itemtypecode.Size = New System.Drawing.Size(36, 22)
        Me.itemtypecode.TabIndex = 256
        Me.itemtypecode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(34, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 255
        Me.Label8.Text = "Item Type"
        '
        'itemtypedesc
        '
        Me.itemtypedesc.BackColor = System.Drawing.Color.White
        Me.itemtypedesc.FormattingEnabled = True
        Me.itemtypedesc.Location = New System.Drawing.Point(96, 45)
        Me.itemtypedesc.Name = "itemtypedesc"
        Me.itemtypedesc.Size = New System.Drawing.Size(258, 21)
        Me.itemtypedesc.TabIndex = 254
        '
        'catecode
        '
        Me.catecode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.catecode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.catecode.BackColor = System.Drawing.Color.White
        Me.catecode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.catecode.Location = New System.Drawing.Point(360, 18)
        Me.catecode.MaxLength = 20
        Me.catecode.Name = "catecode"
        Me.catecode.ReadOnly = True
        Me.catecode.Size = New System.Drawing.Size(36, 22)
        Me.catecode.TabIndex = 253
        Me.catecode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(36, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 252
        Me.Label6.Text = "Category:"
        '
        'catedesc
        '
        Me.catedesc.BackColor = System.Drawing.Color.White
        Me.catedesc.FormattingEnabled = True
        Me.catedesc.Location = New System.Drawing.Point(96, 19)
        Me.catedesc.Name = "catedesc"
        Me.catedesc.Size = New System.Drawing.Size(258, 21)
        Me.catedesc.TabIndex = 251
        '
        'brandcode
        '
        Me.brandcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.brandcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.brandcode.BackColor = System.Drawing.Color.White
        Me.brandcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brandcode.Location = New System.Drawing.Point(360, 71)
        Me.brandcode.MaxLength = 20
        Me.brandcode.Name = "brandcode"
        Me.brandcode.ReadOnly = True
        Me.brandcode.Size = New System.Drawing.Size(36, 22)
        Me.brandcode.TabIndex = 250
        Me.brandcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(47, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 249
        Me.Label4.Text = "Brand :"
        '
        'branddesc
        '
        Me.branddesc.BackColor = System.Drawing.Color.White
        Me.branddesc.FormattingEnabled = True
        Me.branddesc.Location = New System.Drawing.Point(96, 72)
        Me.branddesc.Name = "branddesc"
        Me.branddesc.Size = New System.Drawing.Size(258, 21)
        Me.branddesc.TabIndex = 248
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.measunit)
        Me.GroupBox3.Controls.Add(Me.txtpacksize)
        Me.GroupBox3.Controls.Add(Me.packsize)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.pkngunit)
        Me.GroupBox3.Location = New System.Drawing.Point(94, 139)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 110)
        Me.GroupBox3.TabIndex = 265
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Unit Parameters"
        '
        'txtpacksize
        '
        Me.txtpacksize.AutoSize = True
        Me.txtpacksize.Location = New System.Drawing.Point(9, 54)
        Me.txtpacksize.Name = "txtpacksize"
        Me.txtpacksize.Size = New System.Drawing.Size(92, 13)
        Me.txtpacksize.TabIndex = 246
        Me.txtpacksize.Text = "Units Per Packing"
        '
        'packsize
        '
        Me.packsize.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.packsize.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.packsize.BackColor = System.Drawing.Color.White
        Me.packsize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.packsize.Location = New System.Drawing.Point(118, 49)
        Me.packsize.MaxLength = 15
        Me.packsize.Name = "packsize"
        Me.packsize.Size = New System.Drawing.Size(113, 22)
        Me.packsize.TabIndex = 244
        Me.packsize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 243
        Me.Label7.Text = "Packing Unit :"
        '
        'pkngunit
        '
        Me.pkngunit.BackColor = System.Drawing.SystemColors.Info
        Me.pkngunit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pkngunit.FormattingEnabled = True
        Me.pkngunit.Location = New System.Drawing.Point(118, 24)
        Me.pkngunit.Name = "pkngunit"
        Me.pkngunit.Size = New System.Drawing.Size(113, 21)
        Me.pkngunit.TabIndex = 242
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.reordlevel)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.maxstock)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.minstock)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 293)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(196, 110)
        Me.GroupBox1.TabIndex = 263
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Inventory Parameters"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 257
        Me.Label13.Text = "Reorder Level"
        '
        'reordlevel
        '
        Me.reordlevel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.reordlevel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.reordlevel.BackColor = System.Drawing.Color.White
        Me.reordlevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reordlevel.Location = New System.Drawing.Point(98, 71)
        Me.reordlevel.MaxLength = 20
        Me.reordlevel.Name = "reordlevel"
        Me.reordlevel.Size = New System.Drawing.Size(78, 22)
        Me.reordlevel.TabIndex = 256
        Me.reordlevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 255
        Me.Label11.Text = "Maximum Stock"
        '
        'maxstock
        '
        Me.maxstock.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.maxstock.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.maxstock.BackColor = System.Drawing.Color.White
        Me.maxstock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maxstock.Location = New System.Drawing.Point(98, 46)
        Me.maxstock.MaxLength = 20
        Me.maxstock.Name = "maxstock"
        Me.maxstock.Size = New System.Drawing.Size(78, 22)
        Me.maxstock.TabIndex = 254
        Me.maxstock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 253
        Me.Label12.Text = "Minimum Stock"
        '
        'minstock
        '
        Me.minstock.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.minstock.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.minstock.BackColor = System.Drawing.Color.White
        Me.minstock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.minstock.Location = New System.Drawing.Point(98, 21)
        Me.minstock.MaxLength = 20
        Me.minstock.Name = "minstock"
        Me.minstock.Size = New System.Drawing.Size(78, 22)
        Me.minstock.TabIndex = 252
        Me.minstock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'inactuser
        '
        Me.inactuser.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.inactuser.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.inactuser.BackColor = System.Drawing.Color.White
        Me.inactuser.Enabled = False
        Me.inactuser.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inactuser.ForeColor = System.Drawing.Color.Black
        Me.inactuser.Location = New System.Drawing.Point(647, 376)
        Me.inactuser.MaxLength = 20
        Me.inactuser.Name = "inactuser"
        Me.inactuser.ReadOnly = True
        Me.inactuser.Size = New System.Drawing.Size(103, 21)
        Me.inactuser.TabIndex = 213
        '
        'inactdate
        '
        Me.inactdate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.inactdate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.inactdate.BackColor = System.Drawing.Color.White
        Me.inactdate.Enabled = False
        Me.inactdate.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inactdate.ForeColor = System.Drawing.Color.Black
        Me.inactdate.Location = New System.Drawing.Point(756, 377)
        Me.inactdate.MaxLength = 20
        Me.inactdate.Name = "inactdate"
        Me.inactdate.ReadOnly = True
        Me.inactdate.Size = New System.Drawing.Size(101, 21)
        Me.inactdate.TabIndex = 212
        '
        'Inactive
        '
        Me.Inactive.AutoSize = True
        Me.Inactive.Enabled = False
        Me.Inactive.Location = New System.Drawing.Point(575, 379)
        Me.Inactive.Name = "Inactive"
        Me.Inactive.Size = New System.Drawing.Size(64, 17)
        Me.Inactive.TabIndex = 131
        Me.Inactive.Text = "Inactive"
        Me.Inactive.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Description :"
        '
        'itemdesc
        '
        Me.itemdesc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.itemdesc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.itemdesc.BackColor = System.Drawing.Color.White
        Me.itemdesc.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemdesc.ForeColor = System.Drawing.Color.Black
        Me.itemdesc.Location = New System.Drawing.Point(94, 71)
        Me.itemdesc.MaxLength = 100
        Me.itemdesc.Multiline = True
        Me.itemdesc.Name = "itemdesc"
        Me.itemdesc.ReadOnly = True
        Me.itemdesc.Size = New System.Drawing.Size(328, 45)
        Me.itemdesc.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(46, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Code :"
        '
        'itemcode
        '
        Me.itemcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.itemcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.itemcode.BackColor = System.Drawing.Color.White
        Me.itemcode.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemcode.ForeColor = System.Drawing.Color.Black
        Me.itemcode.Location = New System.Drawing.Point(94, 27)
        Me.itemcode.MaxLength = 0
        Me.itemcode.Name = "itemcode"
        Me.itemcode.ReadOnly = True
        Me.itemcode.Size = New System.Drawing.Size(115, 21)
        Me.itemcode.TabIndex = 11
        '
        'measunit
        '
        Me.measunit.BackColor = System.Drawing.SystemColors.Info
        Me.measunit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.measunit.FormattingEnabled = True
        Me.measunit.Location = New System.Drawing.Point(118, 77)
        Me.measunit.Name = "measunit"
        Me.measunit.Size = New System.Drawing.Size(113, 21)
        Me.measunit.TabIndex = 247
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 81)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 248
        Me.Label14.Text = "Loss Unit :"
        '
        'icitems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1224, 498)
        Me.Controls.Add(Me.Cntr)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.MenuStrip)
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.Name = "icitems"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chart of Items"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Cntr.ResumeLayout(False)
        Me.Cntr.PerformLayout()
        CType(Me.itempict, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents GeneralLedgerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BranchLocationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UsersManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserAccountsRestrictionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents findbrand As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents finditem As System.Windows.Forms.TextBox
    Friend WithEvents Find_Now As System.Windows.Forms.Button
    Friend WithEvents FindStr As System.Windows.Forms.TextBox
    Friend WithEvents GridFind As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdExt As System.Windows.Forms.Button
    Friend WithEvents cmdRev As System.Windows.Forms.Button
    Friend WithEvents cmdDel As System.Windows.Forms.Button
    Friend WithEvents cmdEdt As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSav As System.Windows.Forms.Button
    Friend WithEvents Cntr As System.Windows.Forms.Panel
    Friend WithEvents Inactive As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents itemdesc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents itemcode As System.Windows.Forms.TextBox
    Friend WithEvents inactuser As System.Windows.Forms.TextBox
    Friend WithEvents inactdate As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents reordlevel As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents maxstock As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents minstock As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents saleprice As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents staxpct As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtpacksize As System.Windows.Forms.Label
    Friend WithEvents packsize As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pkngunit As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents itemtypecode As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents itemtypedesc As System.Windows.Forms.ComboBox
    Friend WithEvents catecode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents catedesc As System.Windows.Forms.ComboBox
    Friend WithEvents brandcode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents branddesc As System.Windows.Forms.ComboBox
    Friend WithEvents PictClear As System.Windows.Forms.Button
    Friend WithEvents PictDownload As System.Windows.Forms.Button
    Friend WithEvents PictPick As System.Windows.Forms.Button
    Friend WithEvents PictPaste As System.Windows.Forms.Button
    Friend WithEvents itempict As System.Windows.Forms.PictureBox
    Friend WithEvents ctrlcode As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ctrldesc As System.Windows.Forms.ComboBox
    Friend WithEvents manufcode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents manufdesc As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPrvw As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents purcprice As System.Windows.Forms.TextBox
    Friend WithEvents measunit As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
