Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents IntroBox As System.Windows.Forms.PictureBox
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents FamlogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ResltLab As System.Windows.Forms.Label
    Friend WithEvents CatBox As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents versionLabel As System.Windows.Forms.Label
    Friend WithEvents copyrt As System.Windows.Forms.Label
    Friend WithEvents WWlab As System.Windows.Forms.Label
    Friend WithEvents DemoLab As System.Windows.Forms.Label
    Friend WithEvents SrchBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DateLab As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents DataVerLab As System.Windows.Forms.Label
    Friend WithEvents MenuItemF As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemPrt As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemF1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemF2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemH As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemH1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemH2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemH3 As System.Windows.Forms.MenuItem
    Friend WithEvents Box1Lab As System.Windows.Forms.Label
    Friend WithEvents Box2Lab As System.Windows.Forms.Label
    Friend WithEvents CatLab As System.Windows.Forms.Label
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents SrchBtn As System.Windows.Forms.Button
    Friend WithEvents MenuItemH4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemH5 As System.Windows.Forms.MenuItem
    Friend WithEvents Box3Lab As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents SrchParmBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents wwgps_lab As System.Windows.Forms.Label
    Friend WithEvents wwords_lab As System.Windows.Forms.Label
    Friend WithEvents SrchMsg As System.Windows.Forms.Label
    Friend WithEvents EDNlab As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
Me.WWlab = New System.Windows.Forms.Label
Me.versionLabel = New System.Windows.Forms.Label
Me.LogoBox = New System.Windows.Forms.PictureBox
Me.FamlogoBox = New System.Windows.Forms.PictureBox
Me.DataVerLab = New System.Windows.Forms.Label
Me.CatBox = New System.Windows.Forms.ListBox
Me.MainMenu1 = New System.Windows.Forms.MainMenu
Me.MenuItemF = New System.Windows.Forms.MenuItem
Me.MenuItemPrt = New System.Windows.Forms.MenuItem
Me.MenuItemF1 = New System.Windows.Forms.MenuItem
Me.MenuItemF2 = New System.Windows.Forms.MenuItem
Me.MenuItemH = New System.Windows.Forms.MenuItem
Me.MenuItemH1 = New System.Windows.Forms.MenuItem
Me.MenuItemH2 = New System.Windows.Forms.MenuItem
Me.MenuItemH3 = New System.Windows.Forms.MenuItem
Me.MenuItemH4 = New System.Windows.Forms.MenuItem
Me.MenuItemH5 = New System.Windows.Forms.MenuItem
Me.SrchBox1 = New System.Windows.Forms.TextBox
Me.ResltLab = New System.Windows.Forms.Label
Me.ListBox1 = New System.Windows.Forms.ListBox
Me.ListBox2 = New System.Windows.Forms.ListBox
Me.copyrt = New System.Windows.Forms.Label
Me.DemoLab = New System.Windows.Forms.Label
Me.DateLab = New System.Windows.Forms.Label
Me.IntroBox = New System.Windows.Forms.PictureBox
Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
Me.Box1Lab = New System.Windows.Forms.Label
Me.Box2Lab = New System.Windows.Forms.Label
Me.CatLab = New System.Windows.Forms.Label
Me.Box3Lab = New System.Windows.Forms.Label
Me.ListBox3 = New System.Windows.Forms.ListBox
Me.SrchBtn = New System.Windows.Forms.Button
Me.wwgps_lab = New System.Windows.Forms.Label
Me.wwords_lab = New System.Windows.Forms.Label
Me.SrchParmBox = New System.Windows.Forms.CheckedListBox
Me.SrchMsg = New System.Windows.Forms.Label
Me.EDNlab = New System.Windows.Forms.Label
Me.SuspendLayout()
'
'WWlab
'
Me.WWlab.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.WWlab.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.WWlab.ForeColor = System.Drawing.Color.Firebrick
Me.WWlab.Location = New System.Drawing.Point(0, 0)
Me.WWlab.Name = "WWlab"
Me.WWlab.Size = New System.Drawing.Size(176, 40)
Me.WWlab.TabIndex = 0
Me.WWlab.Text = "WORD WORLD"
Me.WWlab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'versionLabel
'
Me.versionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.versionLabel.ForeColor = System.Drawing.Color.Silver
Me.versionLabel.Location = New System.Drawing.Point(177, 0)
Me.versionLabel.Name = "versionLabel"
Me.versionLabel.Size = New System.Drawing.Size(135, 16)
Me.versionLabel.TabIndex = 0
Me.versionLabel.Text = "Version"
Me.versionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'LogoBox
'
Me.LogoBox.Image = CType(resources.GetObject("LogoBox.Image"), System.Drawing.Image)
Me.LogoBox.Location = New System.Drawing.Point(0, 430)
Me.LogoBox.Name = "LogoBox"
Me.LogoBox.Size = New System.Drawing.Size(168, 64)
Me.LogoBox.TabIndex = 1
Me.LogoBox.TabStop = False
'
'FamlogoBox
'
Me.FamlogoBox.Image = CType(resources.GetObject("FamlogoBox.Image"), System.Drawing.Image)
Me.FamlogoBox.Location = New System.Drawing.Point(619, 421)
Me.FamlogoBox.Name = "FamlogoBox"
Me.FamlogoBox.Size = New System.Drawing.Size(72, 72)
Me.FamlogoBox.TabIndex = 2
Me.FamlogoBox.TabStop = False
'
'DataVerLab
'
Me.DataVerLab.ForeColor = System.Drawing.Color.Silver
Me.DataVerLab.Location = New System.Drawing.Point(177, 14)
Me.DataVerLab.Name = "DataVerLab"
Me.DataVerLab.Size = New System.Drawing.Size(135, 16)
Me.DataVerLab.TabIndex = 0
Me.DataVerLab.Text = "Data Ver"
Me.DataVerLab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'CatBox
'
Me.CatBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
Me.CatBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CatBox.ItemHeight = 16
Me.CatBox.Location = New System.Drawing.Point(24, 80)
Me.CatBox.Name = "CatBox"
Me.CatBox.Size = New System.Drawing.Size(128, 180)
Me.CatBox.TabIndex = 0
Me.CatBox.TabStop = False
'
'MainMenu1
'
Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemF, Me.MenuItemH})
'
'MenuItemF
'
Me.MenuItemF.Index = 0
Me.MenuItemF.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemPrt})
Me.MenuItemF.Text = "File"
'
'MenuItemPrt
'
Me.MenuItemPrt.Index = 0
Me.MenuItemPrt.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemF1, Me.MenuItemF2})
Me.MenuItemPrt.Text = "Print ..."
'
'MenuItemF1
'
Me.MenuItemF1.Index = 0
Me.MenuItemF1.Text = "Form"
'
'MenuItemF2
'
Me.MenuItemF2.Index = 1
Me.MenuItemF2.Text = "List Box"
'
'MenuItemH
'
Me.MenuItemH.Index = 1
Me.MenuItemH.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemH1, Me.MenuItemH2, Me.MenuItemH3, Me.MenuItemH4, Me.MenuItemH5})
Me.MenuItemH.Text = "Help"
'
'MenuItemH1
'
Me.MenuItemH1.Index = 0
Me.MenuItemH1.Text = "Help Info"
'
'MenuItemH2
'
Me.MenuItemH2.Index = 1
Me.MenuItemH2.Text = "License"
'
'MenuItemH3
'
Me.MenuItemH3.Index = 2
Me.MenuItemH3.Text = "About Word World"
'
'MenuItemH4
'
Me.MenuItemH4.Index = 3
Me.MenuItemH4.Text = "About BranoBex Software"
'
'MenuItemH5
'
Me.MenuItemH5.Index = 4
Me.MenuItemH5.Text = "Buy this App"
'
'SrchBox1
'
Me.SrchBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
Me.SrchBox1.Location = New System.Drawing.Point(56, 284)
Me.SrchBox1.Name = "SrchBox1"
Me.SrchBox1.Size = New System.Drawing.Size(64, 20)
Me.SrchBox1.TabIndex = 0
Me.SrchBox1.Text = ""
'
'ResltLab
'
Me.ResltLab.BackColor = System.Drawing.Color.LimeGreen
Me.ResltLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ResltLab.ForeColor = System.Drawing.Color.White
Me.ResltLab.Location = New System.Drawing.Point(52, 268)
Me.ResltLab.Name = "ResltLab"
Me.ResltLab.Size = New System.Drawing.Size(75, 16)
Me.ResltLab.TabIndex = 0
Me.ResltLab.Text = "RESULTS"
Me.ResltLab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
Me.ResltLab.Visible = False
'
'ListBox1
'
Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ListBox1.ItemHeight = 16
Me.ListBox1.Location = New System.Drawing.Point(162, 80)
Me.ListBox1.Name = "ListBox1"
Me.ListBox1.Size = New System.Drawing.Size(134, 260)
Me.ListBox1.TabIndex = 0
Me.ListBox1.TabStop = False
'
'ListBox2
'
Me.ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ListBox2.ItemHeight = 16
Me.ListBox2.Location = New System.Drawing.Point(304, 80)
Me.ListBox2.Name = "ListBox2"
Me.ListBox2.Size = New System.Drawing.Size(224, 324)
Me.ListBox2.TabIndex = 0
Me.ListBox2.TabStop = False
'
'copyrt
'
Me.copyrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.copyrt.ForeColor = System.Drawing.Color.Silver
Me.copyrt.Location = New System.Drawing.Point(480, 456)
Me.copyrt.Name = "copyrt"
Me.copyrt.Size = New System.Drawing.Size(128, 16)
Me.copyrt.TabIndex = 0
Me.copyrt.Text = "(c)"
Me.copyrt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'DemoLab
'
Me.DemoLab.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
Me.DemoLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DemoLab.Location = New System.Drawing.Point(344, 0)
Me.DemoLab.Name = "DemoLab"
Me.DemoLab.Size = New System.Drawing.Size(80, 32)
Me.DemoLab.TabIndex = 0
Me.DemoLab.Text = "DEMO"
Me.DemoLab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'DateLab
'
Me.DateLab.BackColor = System.Drawing.Color.Black
Me.DateLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DateLab.ForeColor = System.Drawing.Color.PaleGreen
Me.DateLab.Location = New System.Drawing.Point(528, 0)
Me.DateLab.Name = "DateLab"
Me.DateLab.Size = New System.Drawing.Size(128, 23)
Me.DateLab.TabIndex = 0
Me.DateLab.Text = "date"
Me.DateLab.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'IntroBox
'
Me.IntroBox.Image = CType(resources.GetObject("IntroBox.Image"), System.Drawing.Image)
Me.IntroBox.Location = New System.Drawing.Point(78, 24)
Me.IntroBox.Name = "IntroBox"
Me.IntroBox.Size = New System.Drawing.Size(536, 352)
Me.IntroBox.TabIndex = 4
Me.IntroBox.TabStop = False
'
'Box1Lab
'
Me.Box1Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Box1Lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Box1Lab.Location = New System.Drawing.Point(167, 48)
Me.Box1Lab.Name = "Box1Lab"
Me.Box1Lab.Size = New System.Drawing.Size(124, 32)
Me.Box1Lab.TabIndex = 0
Me.Box1Lab.Text = "Section"
Me.Box1Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'Box2Lab
'
Me.Box2Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Box2Lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Box2Lab.Location = New System.Drawing.Point(336, 48)
Me.Box2Lab.Name = "Box2Lab"
Me.Box2Lab.Size = New System.Drawing.Size(157, 32)
Me.Box2Lab.TabIndex = 0
Me.Box2Lab.Text = "Word Groups"
Me.Box2Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'CatLab
'
Me.CatLab.BackColor = System.Drawing.Color.MintCream
Me.CatLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CatLab.Location = New System.Drawing.Point(39, 48)
Me.CatLab.Name = "CatLab"
Me.CatLab.Size = New System.Drawing.Size(108, 32)
Me.CatLab.TabIndex = 0
Me.CatLab.Text = "Category"
Me.CatLab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'Box3Lab
'
Me.Box3Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Box3Lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Box3Lab.Location = New System.Drawing.Point(552, 48)
Me.Box3Lab.Name = "Box3Lab"
Me.Box3Lab.Size = New System.Drawing.Size(104, 32)
Me.Box3Lab.TabIndex = 3
Me.Box3Lab.Text = "Word Group"
Me.Box3Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'ListBox3
'
Me.ListBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ListBox3.ItemHeight = 16
Me.ListBox3.Location = New System.Drawing.Point(536, 80)
Me.ListBox3.Name = "ListBox3"
Me.ListBox3.Size = New System.Drawing.Size(136, 260)
Me.ListBox3.TabIndex = 0
Me.ListBox3.TabStop = False
'
'SrchBtn
'
Me.SrchBtn.BackColor = System.Drawing.Color.WhiteSmoke
Me.SrchBtn.Enabled = False
Me.SrchBtn.Location = New System.Drawing.Point(48, 308)
Me.SrchBtn.Name = "SrchBtn"
Me.SrchBtn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.SrchBtn.Size = New System.Drawing.Size(80, 24)
Me.SrchBtn.TabIndex = 0
Me.SrchBtn.TabStop = False
Me.SrchBtn.Text = "SEARCH"
'
'wwgps_lab
'
Me.wwgps_lab.BackColor = System.Drawing.Color.DarkGray
Me.wwgps_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.wwgps_lab.ForeColor = System.Drawing.Color.White
Me.wwgps_lab.Location = New System.Drawing.Point(176, 432)
Me.wwgps_lab.Name = "wwgps_lab"
Me.wwgps_lab.Size = New System.Drawing.Size(152, 16)
Me.wwgps_lab.TabIndex = 0
Me.wwgps_lab.Text = "Word Groups="
Me.wwgps_lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'wwords_lab
'
Me.wwords_lab.BackColor = System.Drawing.Color.DarkGray
Me.wwords_lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.wwords_lab.ForeColor = System.Drawing.Color.White
Me.wwords_lab.Location = New System.Drawing.Point(176, 456)
Me.wwords_lab.Name = "wwords_lab"
Me.wwords_lab.Size = New System.Drawing.Size(152, 16)
Me.wwords_lab.TabIndex = 0
Me.wwords_lab.Text = "Word Entries= "
Me.wwords_lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'SrchParmBox
'
Me.SrchParmBox.Location = New System.Drawing.Point(52, 331)
Me.SrchParmBox.Name = "SrchParmBox"
Me.SrchParmBox.Size = New System.Drawing.Size(96, 64)
Me.SrchParmBox.TabIndex = 0
Me.SrchParmBox.TabStop = False
Me.SrchParmBox.Visible = False
'
'SrchMsg
'
Me.SrchMsg.BackColor = System.Drawing.Color.DarkGray
Me.SrchMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SrchMsg.ForeColor = System.Drawing.Color.IndianRed
Me.SrchMsg.Location = New System.Drawing.Point(0, 398)
Me.SrchMsg.Name = "SrchMsg"
Me.SrchMsg.Size = New System.Drawing.Size(304, 29)
Me.SrchMsg.TabIndex = 0
Me.SrchMsg.Text = "Searching..."
Me.SrchMsg.Visible = False
'
'EDNlab
'
Me.EDNlab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.EDNlab.ForeColor = System.Drawing.SystemColors.ControlLightLight
Me.EDNlab.Location = New System.Drawing.Point(440, 32)
Me.EDNlab.Name = "EDNlab"
Me.EDNlab.Size = New System.Drawing.Size(128, 16)
Me.EDNlab.TabIndex = 0
Me.EDNlab.Text = "Edition"
Me.EDNlab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'Form1
'
Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
Me.BackColor = System.Drawing.Color.Silver
Me.ClientSize = New System.Drawing.Size(688, 487)
Me.Controls.Add(Me.EDNlab)
Me.Controls.Add(Me.SrchMsg)
Me.Controls.Add(Me.SrchParmBox)
Me.Controls.Add(Me.wwords_lab)
Me.Controls.Add(Me.wwgps_lab)
Me.Controls.Add(Me.SrchBtn)
Me.Controls.Add(Me.Box3Lab)
Me.Controls.Add(Me.ListBox3)
Me.Controls.Add(Me.CatLab)
Me.Controls.Add(Me.Box2Lab)
Me.Controls.Add(Me.Box1Lab)
Me.Controls.Add(Me.DateLab)
Me.Controls.Add(Me.DemoLab)
Me.Controls.Add(Me.copyrt)
Me.Controls.Add(Me.ListBox2)
Me.Controls.Add(Me.ListBox1)
Me.Controls.Add(Me.ResltLab)
Me.Controls.Add(Me.SrchBox1)
Me.Controls.Add(Me.CatBox)
Me.Controls.Add(Me.DataVerLab)
Me.Controls.Add(Me.FamlogoBox)
Me.Controls.Add(Me.LogoBox)
Me.Controls.Add(Me.versionLabel)
Me.Controls.Add(Me.WWlab)
Me.Controls.Add(Me.IntroBox)
Me.Menu = Me.MainMenu1
Me.Name = "Form1"
Me.Text = "Word World"
Me.ResumeLayout(False)

End Sub

End Class
