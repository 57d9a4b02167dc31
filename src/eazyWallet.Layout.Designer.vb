Partial Public Class eazyWallet
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eazyWallet))
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuQuickView = New System.Windows.Forms.MenuItem
        Me.mnuSearch = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuSettings = New System.Windows.Forms.MenuItem
        Me.mnuAddCategory = New System.Windows.Forms.MenuItem
        Me.mnuModCategory = New System.Windows.Forms.MenuItem
        Me.mnuViewCategory = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuPassword = New System.Windows.Forms.MenuItem
        Me.mnuBackup = New System.Windows.Forms.MenuItem
        Me.mnuStart = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.pnlAbout = New System.Windows.Forms.Panel
        Me.pctAbout = New System.Windows.Forms.PictureBox
        Me.pnlAddCategory = New System.Windows.Forms.Panel
        Me.btnCat = New System.Windows.Forms.Button
        Me.lblMaxChr = New System.Windows.Forms.Label
        Me.txtCatName = New System.Windows.Forms.TextBox
        Me.lblCatName = New System.Windows.Forms.Label
        Me.lblAddCategory = New System.Windows.Forms.Label
        Me.pnlModCategory = New System.Windows.Forms.Panel
        Me.pnlEditCategory = New System.Windows.Forms.Panel
        Me.btnEditCat = New System.Windows.Forms.Button
        Me.txtEditCat = New System.Windows.Forms.TextBox
        Me.lblEditCat = New System.Windows.Forms.Label
        Me.cmbModCategory = New System.Windows.Forms.ComboBox
        Me.lblModCategory2 = New System.Windows.Forms.Label
        Me.lblModCategory1 = New System.Windows.Forms.Label
        Me.lblModCategory = New System.Windows.Forms.Label
        Me.pnlViewCategory = New System.Windows.Forms.Panel
        Me.btnCatDel = New System.Windows.Forms.Button
        Me.lstCategory = New System.Windows.Forms.ListView
        Me.lblViewCategory = New System.Windows.Forms.Label
        Me.pnlPass = New System.Windows.Forms.Panel
        Me.lbldet = New System.Windows.Forms.Label
        Me.lblnote = New System.Windows.Forms.Label
        Me.btnSetPass = New System.Windows.Forms.Button
        Me.txtAns = New System.Windows.Forms.TextBox
        Me.lblAns = New System.Windows.Forms.Label
        Me.txtQues = New System.Windows.Forms.TextBox
        Me.lblQuest = New System.Windows.Forms.Label
        Me.txtRPass = New System.Windows.Forms.TextBox
        Me.lblRPass = New System.Windows.Forms.Label
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.lblPass = New System.Windows.Forms.Label
        Me.lblSetPass = New System.Windows.Forms.Label
        Me.pnlLogin = New System.Windows.Forms.Panel
        Me.pctFPass = New System.Windows.Forms.PictureBox
        Me.btnLogin = New System.Windows.Forms.Button
        Me.txtLpass = New System.Windows.Forms.TextBox
        Me.pctLogin = New System.Windows.Forms.PictureBox
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.pctBackup = New System.Windows.Forms.PictureBox
        Me.pctNew = New System.Windows.Forms.PictureBox
        Me.pctView = New System.Windows.Forms.PictureBox
        Me.pctSearch = New System.Windows.Forms.PictureBox
        Me.pctMain = New System.Windows.Forms.PictureBox
        Me.pnlEntry = New System.Windows.Forms.Panel
        Me.pnlGenPass1 = New System.Windows.Forms.Panel
        Me.cancelPass = New System.Windows.Forms.Button
        Me.lblGenPass = New System.Windows.Forms.Label
        Me.pnlGenPass2 = New System.Windows.Forms.Panel
        Me.AccPass = New System.Windows.Forms.Button
        Me.txtGenPass = New System.Windows.Forms.TextBox
        Me.genPass = New System.Windows.Forms.Button
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.lblPassLen = New System.Windows.Forms.Label
        Me.bntGenPass = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.cmbCat = New System.Windows.Forms.ComboBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.txtPIN = New System.Windows.Forms.TextBox
        Me.lblPIN = New System.Windows.Forms.Label
        Me.txtUN = New System.Windows.Forms.TextBox
        Me.lblUN = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblEntry = New System.Windows.Forms.Label
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.pnlView = New System.Windows.Forms.Panel
        Me.txtQVNotes = New System.Windows.Forms.TextBox
        Me.btnQVPass = New System.Windows.Forms.Button
        Me.txtQVPass = New System.Windows.Forms.TextBox
        Me.lblQVTitle = New System.Windows.Forms.Label
        Me.lblViewTitle = New System.Windows.Forms.Label
        Me.lbQVUN = New System.Windows.Forms.Label
        Me.lblQVCat = New System.Windows.Forms.Label
        Me.lblViewNotes = New System.Windows.Forms.Label
        Me.lblViewPass = New System.Windows.Forms.Label
        Me.lblViewUN = New System.Windows.Forms.Label
        Me.lblViewCat = New System.Windows.Forms.Label
        Me.btnView = New System.Windows.Forms.Button
        Me.cmbEntry = New System.Windows.Forms.ComboBox
        Me.lblView3 = New System.Windows.Forms.Label
        Me.lblView2 = New System.Windows.Forms.Label
        Me.lblView1 = New System.Windows.Forms.Label
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.lblMsg = New System.Windows.Forms.Label
        Me.txtSNotes = New System.Windows.Forms.TextBox
        Me.txtSPass = New System.Windows.Forms.TextBox
        Me.pnlProgress = New System.Windows.Forms.Panel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblLoading = New System.Windows.Forms.Label
        Me.lblSUN = New System.Windows.Forms.Label
        Me.lblSearchNotes = New System.Windows.Forms.Label
        Me.lblSearchPass = New System.Windows.Forms.Label
        Me.lblSearchUN = New System.Windows.Forms.Label
        Me.lstView = New System.Windows.Forms.ListView
        Me.mnuContext = New System.Windows.Forms.ContextMenu
        Me.mnuContextUpdate = New System.Windows.Forms.MenuItem
        Me.mnuContextDelete = New System.Windows.Forms.MenuItem
        Me.btnSearch = New System.Windows.Forms.Button
        Me.rdSearch2 = New System.Windows.Forms.RadioButton
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.rdSearch1 = New System.Windows.Forms.RadioButton
        Me.lblSearch = New System.Windows.Forms.Label
        Me.pnlBackup = New System.Windows.Forms.Panel
        Me.btnRestore = New System.Windows.Forms.Button
        Me.lblTxtRestore = New System.Windows.Forms.Label
        Me.lblRestore = New System.Windows.Forms.Label
        Me.lblProgress = New System.Windows.Forms.Label
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.btnBackup = New System.Windows.Forms.Button
        Me.chkBackup = New System.Windows.Forms.CheckBox
        Me.cmbBackup = New System.Windows.Forms.ComboBox
        Me.rdBackup2 = New System.Windows.Forms.RadioButton
        Me.rdBackup1 = New System.Windows.Forms.RadioButton
        Me.lblTxtBackup = New System.Windows.Forms.Label
        Me.lblBackup = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.pnlFPass = New System.Windows.Forms.Panel
        Me.btnResetPass = New System.Windows.Forms.Button
        Me.lblFP = New System.Windows.Forms.Label
        Me.txtHintAns = New System.Windows.Forms.TextBox
        Me.lblHintQues = New System.Windows.Forms.Label
        Me.lblForPass = New System.Windows.Forms.Label
        Me.pnlAbout.SuspendLayout()
        Me.pnlAddCategory.SuspendLayout()
        Me.pnlModCategory.SuspendLayout()
        Me.pnlEditCategory.SuspendLayout()
        Me.pnlViewCategory.SuspendLayout()
        Me.pnlPass.SuspendLayout()
        Me.pnlLogin.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlEntry.SuspendLayout()
        Me.pnlGenPass1.SuspendLayout()
        Me.pnlGenPass2.SuspendLayout()
        Me.pnlView.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlProgress.SuspendLayout()
        Me.pnlBackup.SuspendLayout()
        Me.pnlFPass.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.Add(Me.mnuFile)
        Me.mnuMain.MenuItems.Add(Me.mnuSettings)
        Me.mnuMain.MenuItems.Add(Me.mnuAbout)
        Me.mnuMain.MenuItems.Add(Me.mnuExit)
        '
        'mnuFile
        '
        Me.mnuFile.MenuItems.Add(Me.mnuQuickView)
        Me.mnuFile.MenuItems.Add(Me.mnuSearch)
        Me.mnuFile.MenuItems.Add(Me.mnuNew)
        Me.mnuFile.Text = "File"
        '
        'mnuQuickView
        '
        Me.mnuQuickView.Text = "Quick View..."
        '
        'mnuSearch
        '
        Me.mnuSearch.Text = "Search..."
        '
        'mnuNew
        '
        Me.mnuNew.Text = "New..."
        '
        'mnuSettings
        '
        Me.mnuSettings.MenuItems.Add(Me.mnuAddCategory)
        Me.mnuSettings.MenuItems.Add(Me.mnuModCategory)
        Me.mnuSettings.MenuItems.Add(Me.mnuViewCategory)
        Me.mnuSettings.MenuItems.Add(Me.MenuItem2)
        Me.mnuSettings.MenuItems.Add(Me.mnuPassword)
        Me.mnuSettings.MenuItems.Add(Me.mnuBackup)
        Me.mnuSettings.MenuItems.Add(Me.mnuStart)
        Me.mnuSettings.Text = "Settings"
        '
        'mnuAddCategory
        '
        Me.mnuAddCategory.Text = "Add Category..."
        '
        'mnuModCategory
        '
        Me.mnuModCategory.Text = "Modify Category..."
        '
        'mnuViewCategory
        '
        Me.mnuViewCategory.Text = "View Category..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "-"
        '
        'mnuPassword
        '
        Me.mnuPassword.Text = "Set Password..."
        '
        'mnuBackup
        '
        Me.mnuBackup.Text = "Backup/Restore..."
        '
        'mnuStart
        '
        Me.mnuStart.Text = "Dashboard..."
        '
        'mnuAbout
        '
        Me.mnuAbout.Text = "About"
        '
        'mnuExit
        '
        Me.mnuExit.Text = "Exit"
        '
        'pnlAbout
        '
        Me.pnlAbout.Controls.Add(Me.pctAbout)
        Me.pnlAbout.Location = New System.Drawing.Point(0, 0)
        Me.pnlAbout.Name = "pnlAbout"
        Me.pnlAbout.Size = New System.Drawing.Size(240, 268)
        Me.pnlAbout.Visible = False
        '
        'pctAbout
        '
        Me.pctAbout.Image = CType(resources.GetObject("pctAbout.Image"), System.Drawing.Image)
        Me.pctAbout.Location = New System.Drawing.Point(13, 14)
        Me.pctAbout.Name = "pctAbout"
        Me.pctAbout.Size = New System.Drawing.Size(215, 240)
        '
        'pnlAddCategory
        '
        Me.pnlAddCategory.AutoScroll = True
        Me.pnlAddCategory.Controls.Add(Me.btnCat)
        Me.pnlAddCategory.Controls.Add(Me.lblMaxChr)
        Me.pnlAddCategory.Controls.Add(Me.txtCatName)
        Me.pnlAddCategory.Controls.Add(Me.lblCatName)
        Me.pnlAddCategory.Controls.Add(Me.lblAddCategory)
        Me.pnlAddCategory.Location = New System.Drawing.Point(0, 0)
        Me.pnlAddCategory.Name = "pnlAddCategory"
        Me.pnlAddCategory.Size = New System.Drawing.Size(240, 268)
        Me.pnlAddCategory.Visible = False
        '
        'btnCat
        '
        Me.btnCat.Location = New System.Drawing.Point(4, 105)
        Me.btnCat.Name = "btnCat"
        Me.btnCat.Size = New System.Drawing.Size(72, 20)
        Me.btnCat.TabIndex = 4
        Me.btnCat.Text = "Submit"
        '
        'lblMaxChr
        '
        Me.lblMaxChr.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblMaxChr.Location = New System.Drawing.Point(4, 80)
        Me.lblMaxChr.Name = "lblMaxChr"
        Me.lblMaxChr.Size = New System.Drawing.Size(93, 12)
        Me.lblMaxChr.Text = "(Max 20 characters)"
        '
        'txtCatName
        '
        Me.txtCatName.Location = New System.Drawing.Point(4, 56)
        Me.txtCatName.MaxLength = 20
        Me.txtCatName.Name = "txtCatName"
        Me.txtCatName.Size = New System.Drawing.Size(181, 21)
        Me.txtCatName.TabIndex = 2
        '
        'lblCatName
        '
        Me.lblCatName.Location = New System.Drawing.Point(4, 33)
        Me.lblCatName.Name = "lblCatName"
        Me.lblCatName.Size = New System.Drawing.Size(124, 20)
        Me.lblCatName.Text = "Enter category name:"
        '
        'lblAddCategory
        '
        Me.lblAddCategory.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblAddCategory.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblAddCategory.Location = New System.Drawing.Point(4, 4)
        Me.lblAddCategory.Name = "lblAddCategory"
        Me.lblAddCategory.Size = New System.Drawing.Size(84, 20)
        Me.lblAddCategory.Text = "Add Category"
        '
        'pnlModCategory
        '
        Me.pnlModCategory.AutoScroll = True
        Me.pnlModCategory.Controls.Add(Me.pnlEditCategory)
        Me.pnlModCategory.Controls.Add(Me.cmbModCategory)
        Me.pnlModCategory.Controls.Add(Me.lblModCategory2)
        Me.pnlModCategory.Controls.Add(Me.lblModCategory1)
        Me.pnlModCategory.Controls.Add(Me.lblModCategory)
        Me.pnlModCategory.Location = New System.Drawing.Point(0, 0)
        Me.pnlModCategory.Name = "pnlModCategory"
        Me.pnlModCategory.Size = New System.Drawing.Size(240, 268)
        Me.pnlModCategory.Visible = False
        '
        'pnlEditCategory
        '
        Me.pnlEditCategory.Controls.Add(Me.btnEditCat)
        Me.pnlEditCategory.Controls.Add(Me.txtEditCat)
        Me.pnlEditCategory.Controls.Add(Me.lblEditCat)
        Me.pnlEditCategory.Location = New System.Drawing.Point(2, 108)
        Me.pnlEditCategory.Name = "pnlEditCategory"
        Me.pnlEditCategory.Size = New System.Drawing.Size(215, 81)
        Me.pnlEditCategory.Visible = False
        '
        'btnEditCat
        '
        Me.btnEditCat.Location = New System.Drawing.Point(2, 53)
        Me.btnEditCat.Name = "btnEditCat"
        Me.btnEditCat.Size = New System.Drawing.Size(72, 20)
        Me.btnEditCat.TabIndex = 3
        Me.btnEditCat.Text = "Modify"
        '
        'txtEditCat
        '
        Me.txtEditCat.Location = New System.Drawing.Point(2, 25)
        Me.txtEditCat.MaxLength = 20
        Me.txtEditCat.Name = "txtEditCat"
        Me.txtEditCat.Size = New System.Drawing.Size(180, 21)
        Me.txtEditCat.TabIndex = 2
        '
        'lblEditCat
        '
        Me.lblEditCat.Location = New System.Drawing.Point(2, 3)
        Me.lblEditCat.Name = "lblEditCat"
        Me.lblEditCat.Size = New System.Drawing.Size(122, 20)
        Me.lblEditCat.Text = "Re enter category:"
        '
        'cmbModCategory
        '
        Me.cmbModCategory.Location = New System.Drawing.Point(4, 80)
        Me.cmbModCategory.Name = "cmbModCategory"
        Me.cmbModCategory.Size = New System.Drawing.Size(145, 22)
        Me.cmbModCategory.TabIndex = 3
        '
        'lblModCategory2
        '
        Me.lblModCategory2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblModCategory2.ForeColor = System.Drawing.Color.OliveDrab
        Me.lblModCategory2.Location = New System.Drawing.Point(4, 50)
        Me.lblModCategory2.Name = "lblModCategory2"
        Me.lblModCategory2.Size = New System.Drawing.Size(233, 30)
        Me.lblModCategory2.Text = "Dropdown box below will be empty if there is no user created category."
        '
        'lblModCategory1
        '
        Me.lblModCategory1.Location = New System.Drawing.Point(4, 33)
        Me.lblModCategory1.Name = "lblModCategory1"
        Me.lblModCategory1.Size = New System.Drawing.Size(145, 20)
        Me.lblModCategory1.Text = "Select a category to edit:"
        '
        'lblModCategory
        '
        Me.lblModCategory.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblModCategory.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblModCategory.Location = New System.Drawing.Point(4, 4)
        Me.lblModCategory.Name = "lblModCategory"
        Me.lblModCategory.Size = New System.Drawing.Size(100, 20)
        Me.lblModCategory.Text = "Modify Category"
        '
        'pnlViewCategory
        '
        Me.pnlViewCategory.AutoScroll = True
        Me.pnlViewCategory.Controls.Add(Me.btnCatDel)
        Me.pnlViewCategory.Controls.Add(Me.lstCategory)
        Me.pnlViewCategory.Controls.Add(Me.lblViewCategory)
        Me.pnlViewCategory.Location = New System.Drawing.Point(0, 0)
        Me.pnlViewCategory.Name = "pnlViewCategory"
        Me.pnlViewCategory.Size = New System.Drawing.Size(240, 268)
        Me.pnlViewCategory.Visible = False
        '
        'btnCatDel
        '
        Me.btnCatDel.Location = New System.Drawing.Point(4, 240)
        Me.btnCatDel.Name = "btnCatDel"
        Me.btnCatDel.Size = New System.Drawing.Size(126, 22)
        Me.btnCatDel.TabIndex = 2
        Me.btnCatDel.Text = "Delete selected"
        '
        'lstCategory
        '
        Me.lstCategory.Location = New System.Drawing.Point(4, 27)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.Size = New System.Drawing.Size(232, 208)
        Me.lstCategory.TabIndex = 1
        '
        'lblViewCategory
        '
        Me.lblViewCategory.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblViewCategory.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblViewCategory.Location = New System.Drawing.Point(4, 4)
        Me.lblViewCategory.Name = "lblViewCategory"
        Me.lblViewCategory.Size = New System.Drawing.Size(126, 20)
        Me.lblViewCategory.Text = "View/Delete Category"
        '
        'pnlPass
        '
        Me.pnlPass.AutoScroll = True
        Me.pnlPass.Controls.Add(Me.lbldet)
        Me.pnlPass.Controls.Add(Me.lblnote)
        Me.pnlPass.Controls.Add(Me.btnSetPass)
        Me.pnlPass.Controls.Add(Me.txtAns)
        Me.pnlPass.Controls.Add(Me.lblAns)
        Me.pnlPass.Controls.Add(Me.txtQues)
        Me.pnlPass.Controls.Add(Me.lblQuest)
        Me.pnlPass.Controls.Add(Me.txtRPass)
        Me.pnlPass.Controls.Add(Me.lblRPass)
        Me.pnlPass.Controls.Add(Me.txtPass)
        Me.pnlPass.Controls.Add(Me.lblPass)
        Me.pnlPass.Controls.Add(Me.lblSetPass)
        Me.pnlPass.Location = New System.Drawing.Point(0, 0)
        Me.pnlPass.Name = "pnlPass"
        Me.pnlPass.Size = New System.Drawing.Size(240, 268)
        Me.pnlPass.Visible = False
        '
        'lbldet
        '
        Me.lbldet.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lbldet.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lbldet.Location = New System.Drawing.Point(5, 187)
        Me.lbldet.Name = "lbldet"
        Me.lbldet.Size = New System.Drawing.Size(230, 54)
        Me.lbldet.Text = "Hint answer will help you resetting your password, in case you forget it. Always " & _
            "set easily remembered hint question and answer, which can't be guessed by others." & _
            ""
        '
        'lblnote
        '
        Me.lblnote.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblnote.Location = New System.Drawing.Point(5, 172)
        Me.lblnote.Name = "lblnote"
        Me.lblnote.Size = New System.Drawing.Size(70, 20)
        Me.lblnote.Text = "Imp Note:"
        '
        'btnSetPass
        '
        Me.btnSetPass.Location = New System.Drawing.Point(116, 149)
        Me.btnSetPass.Name = "btnSetPass"
        Me.btnSetPass.Size = New System.Drawing.Size(72, 20)
        Me.btnSetPass.TabIndex = 21
        Me.btnSetPass.Text = "Submit"
        '
        'txtAns
        '
        Me.txtAns.Location = New System.Drawing.Point(116, 111)
        Me.txtAns.MaxLength = 100
        Me.txtAns.Multiline = True
        Me.txtAns.Name = "txtAns"
        Me.txtAns.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAns.Size = New System.Drawing.Size(118, 35)
        Me.txtAns.TabIndex = 20
        '
        'lblAns
        '
        Me.lblAns.Location = New System.Drawing.Point(34, 119)
        Me.lblAns.Name = "lblAns"
        Me.lblAns.Size = New System.Drawing.Size(75, 20)
        Me.lblAns.Text = "Hint Answer:"
        '
        'txtQues
        '
        Me.txtQues.Location = New System.Drawing.Point(116, 73)
        Me.txtQues.MaxLength = 100
        Me.txtQues.Multiline = True
        Me.txtQues.Name = "txtQues"
        Me.txtQues.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQues.Size = New System.Drawing.Size(118, 35)
        Me.txtQues.TabIndex = 19
        '
        'lblQuest
        '
        Me.lblQuest.Location = New System.Drawing.Point(26, 80)
        Me.lblQuest.Name = "lblQuest"
        Me.lblQuest.Size = New System.Drawing.Size(84, 20)
        Me.lblQuest.Text = "Hint Question:"
        '
        'txtRPass
        '
        Me.txtRPass.Location = New System.Drawing.Point(116, 49)
        Me.txtRPass.MaxLength = 20
        Me.txtRPass.Name = "txtRPass"
        Me.txtRPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRPass.Size = New System.Drawing.Size(118, 21)
        Me.txtRPass.TabIndex = 18
        '
        'lblRPass
        '
        Me.lblRPass.Location = New System.Drawing.Point(8, 52)
        Me.lblRPass.Name = "lblRPass"
        Me.lblRPass.Size = New System.Drawing.Size(102, 20)
        Me.lblRPass.Text = "Retype Password:"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(116, 25)
        Me.txtPass.MaxLength = 20
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(118, 21)
        Me.txtPass.TabIndex = 17
        '
        'lblPass
        '
        Me.lblPass.Location = New System.Drawing.Point(17, 28)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(93, 20)
        Me.lblPass.Text = "Enter Password:"
        '
        'lblSetPass
        '
        Me.lblSetPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblSetPass.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblSetPass.Location = New System.Drawing.Point(4, 3)
        Me.lblSetPass.Name = "lblSetPass"
        Me.lblSetPass.Size = New System.Drawing.Size(143, 20)
        Me.lblSetPass.Text = "Set/Change Password"
        '
        'pnlLogin
        '
        Me.pnlLogin.AutoScroll = True
        Me.pnlLogin.Controls.Add(Me.pctFPass)
        Me.pnlLogin.Controls.Add(Me.btnLogin)
        Me.pnlLogin.Controls.Add(Me.txtLpass)
        Me.pnlLogin.Controls.Add(Me.pctLogin)
        Me.pnlLogin.Location = New System.Drawing.Point(0, 0)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(240, 268)
        Me.pnlLogin.Visible = False
        '
        'pctFPass
        '
        Me.pctFPass.Image = CType(resources.GetObject("pctFPass.Image"), System.Drawing.Image)
        Me.pctFPass.Location = New System.Drawing.Point(129, 172)
        Me.pctFPass.Name = "pctFPass"
        Me.pctFPass.Size = New System.Drawing.Size(77, 12)
        '
        'btnLogin
        '
        Me.btnLogin.Location = New System.Drawing.Point(46, 138)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(72, 20)
        Me.btnLogin.TabIndex = 2
        Me.btnLogin.Text = "Login"
        '
        'txtLpass
        '
        Me.txtLpass.Location = New System.Drawing.Point(46, 111)
        Me.txtLpass.MaxLength = 20
        Me.txtLpass.Name = "txtLpass"
        Me.txtLpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtLpass.Size = New System.Drawing.Size(148, 21)
        Me.txtLpass.TabIndex = 1
        '
        'pctLogin
        '
        Me.pctLogin.Image = CType(resources.GetObject("pctLogin.Image"), System.Drawing.Image)
        Me.pctLogin.Location = New System.Drawing.Point(0, 0)
        Me.pctLogin.Name = "pctLogin"
        Me.pctLogin.Size = New System.Drawing.Size(240, 268)
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.Controls.Add(Me.pctBackup)
        Me.pnlMain.Controls.Add(Me.pctNew)
        Me.pnlMain.Controls.Add(Me.pctView)
        Me.pnlMain.Controls.Add(Me.pctSearch)
        Me.pnlMain.Controls.Add(Me.pctMain)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(240, 268)
        Me.pnlMain.Visible = False
        '
        'pctBackup
        '
        Me.pctBackup.Image = CType(resources.GetObject("pctBackup.Image"), System.Drawing.Image)
        Me.pctBackup.Location = New System.Drawing.Point(133, 152)
        Me.pctBackup.Name = "pctBackup"
        Me.pctBackup.Size = New System.Drawing.Size(84, 80)
        '
        'pctNew
        '
        Me.pctNew.Image = CType(resources.GetObject("pctNew.Image"), System.Drawing.Image)
        Me.pctNew.Location = New System.Drawing.Point(21, 152)
        Me.pctNew.Name = "pctNew"
        Me.pctNew.Size = New System.Drawing.Size(84, 80)
        '
        'pctView
        '
        Me.pctView.Image = CType(resources.GetObject("pctView.Image"), System.Drawing.Image)
        Me.pctView.Location = New System.Drawing.Point(133, 63)
        Me.pctView.Name = "pctView"
        Me.pctView.Size = New System.Drawing.Size(84, 80)
        '
        'pctSearch
        '
        Me.pctSearch.Image = CType(resources.GetObject("pctSearch.Image"), System.Drawing.Image)
        Me.pctSearch.Location = New System.Drawing.Point(21, 63)
        Me.pctSearch.Name = "pctSearch"
        Me.pctSearch.Size = New System.Drawing.Size(84, 80)
        '
        'pctMain
        '
        Me.pctMain.Image = CType(resources.GetObject("pctMain.Image"), System.Drawing.Image)
        Me.pctMain.Location = New System.Drawing.Point(0, 0)
        Me.pctMain.Name = "pctMain"
        Me.pctMain.Size = New System.Drawing.Size(240, 268)
        '
        'pnlEntry
        '
        Me.pnlEntry.AutoScroll = True
        Me.pnlEntry.Controls.Add(Me.pnlGenPass1)
        Me.pnlEntry.Controls.Add(Me.bntGenPass)
        Me.pnlEntry.Controls.Add(Me.btnAdd)
        Me.pnlEntry.Controls.Add(Me.txtNotes)
        Me.pnlEntry.Controls.Add(Me.lblNotes)
        Me.pnlEntry.Controls.Add(Me.cmbCat)
        Me.pnlEntry.Controls.Add(Me.lblCategory)
        Me.pnlEntry.Controls.Add(Me.txtPIN)
        Me.pnlEntry.Controls.Add(Me.lblPIN)
        Me.pnlEntry.Controls.Add(Me.txtUN)
        Me.pnlEntry.Controls.Add(Me.lblUN)
        Me.pnlEntry.Controls.Add(Me.txtTitle)
        Me.pnlEntry.Controls.Add(Me.lblTitle)
        Me.pnlEntry.Controls.Add(Me.lblEntry)
        Me.pnlEntry.Location = New System.Drawing.Point(0, 0)
        Me.pnlEntry.Name = "pnlEntry"
        Me.pnlEntry.Size = New System.Drawing.Size(240, 268)
        Me.pnlEntry.Visible = False
        '
        'pnlGenPass1
        '
        Me.pnlGenPass1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlGenPass1.Controls.Add(Me.cancelPass)
        Me.pnlGenPass1.Controls.Add(Me.lblGenPass)
        Me.pnlGenPass1.Controls.Add(Me.pnlGenPass2)
        Me.pnlGenPass1.Location = New System.Drawing.Point(25, 41)
        Me.pnlGenPass1.Name = "pnlGenPass1"
        Me.pnlGenPass1.Size = New System.Drawing.Size(191, 186)
        Me.pnlGenPass1.Visible = False
        '
        'cancelPass
        '
        Me.cancelPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cancelPass.Location = New System.Drawing.Point(164, 5)
        Me.cancelPass.Name = "cancelPass"
        Me.cancelPass.Size = New System.Drawing.Size(23, 18)
        Me.cancelPass.TabIndex = 7
        Me.cancelPass.Text = "X"
        '
        'lblGenPass
        '
        Me.lblGenPass.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblGenPass.ForeColor = System.Drawing.Color.White
        Me.lblGenPass.Location = New System.Drawing.Point(3, 6)
        Me.lblGenPass.Name = "lblGenPass"
        Me.lblGenPass.Size = New System.Drawing.Size(127, 20)
        Me.lblGenPass.Text = "Generate Password"
        '
        'pnlGenPass2
        '
        Me.pnlGenPass2.Controls.Add(Me.AccPass)
        Me.pnlGenPass2.Controls.Add(Me.txtGenPass)
        Me.pnlGenPass2.Controls.Add(Me.genPass)
        Me.pnlGenPass2.Controls.Add(Me.CheckBox4)
        Me.pnlGenPass2.Controls.Add(Me.CheckBox3)
        Me.pnlGenPass2.Controls.Add(Me.CheckBox2)
        Me.pnlGenPass2.Controls.Add(Me.CheckBox1)
        Me.pnlGenPass2.Controls.Add(Me.NumericUpDown1)
        Me.pnlGenPass2.Controls.Add(Me.lblPassLen)
        Me.pnlGenPass2.Location = New System.Drawing.Point(1, 26)
        Me.pnlGenPass2.Name = "pnlGenPass2"
        Me.pnlGenPass2.Size = New System.Drawing.Size(189, 159)
        '
        'AccPass
        '
        Me.AccPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.AccPass.Location = New System.Drawing.Point(98, 135)
        Me.AccPass.Name = "AccPass"
        Me.AccPass.Size = New System.Drawing.Size(78, 18)
        Me.AccPass.TabIndex = 10
        Me.AccPass.Text = "Accept"
        '
        'txtGenPass
        '
        Me.txtGenPass.Location = New System.Drawing.Point(15, 109)
        Me.txtGenPass.Name = "txtGenPass"
        Me.txtGenPass.Size = New System.Drawing.Size(161, 21)
        Me.txtGenPass.TabIndex = 9
        '
        'genPass
        '
        Me.genPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.genPass.Location = New System.Drawing.Point(15, 135)
        Me.genPass.Name = "genPass"
        Me.genPass.Size = New System.Drawing.Size(78, 18)
        Me.genPass.TabIndex = 6
        Me.genPass.Text = "Generate"
        '
        'CheckBox4
        '
        Me.CheckBox4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.CheckBox4.Location = New System.Drawing.Point(11, 88)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(169, 20)
        Me.CheckBox4.TabIndex = 5
        Me.CheckBox4.Text = "Allow special characters"
        '
        'CheckBox3
        '
        Me.CheckBox3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.CheckBox3.Location = New System.Drawing.Point(11, 69)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox3.TabIndex = 4
        Me.CheckBox3.Text = "Allow digits"
        '
        'CheckBox2
        '
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.CheckBox2.Location = New System.Drawing.Point(11, 50)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(171, 20)
        Me.CheckBox2.TabIndex = 3
        Me.CheckBox2.Text = "Allow lowercase letters"
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.CheckBox1.Location = New System.Drawing.Point(11, 31)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(173, 20)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Allow uppercase letters"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(121, 7)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(49, 22)
        Me.NumericUpDown1.TabIndex = 1
        Me.NumericUpDown1.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'lblPassLen
        '
        Me.lblPassLen.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblPassLen.Location = New System.Drawing.Point(13, 9)
        Me.lblPassLen.Name = "lblPassLen"
        Me.lblPassLen.Size = New System.Drawing.Size(108, 20)
        Me.lblPassLen.Text = "Password length: "
        '
        'bntGenPass
        '
        Me.bntGenPass.Location = New System.Drawing.Point(94, 100)
        Me.bntGenPass.Name = "bntGenPass"
        Me.bntGenPass.Size = New System.Drawing.Size(141, 20)
        Me.bntGenPass.TabIndex = 31
        Me.bntGenPass.Text = "Generate Password"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(94, 200)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 20)
        Me.btnAdd.TabIndex = 30
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(94, 148)
        Me.txtNotes.MaxLength = 140
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(141, 50)
        Me.txtNotes.TabIndex = 29
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(52, 161)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(40, 20)
        Me.lblNotes.Text = "Notes:"
        '
        'cmbCat
        '
        Me.cmbCat.Location = New System.Drawing.Point(94, 124)
        Me.cmbCat.Name = "cmbCat"
        Me.cmbCat.Size = New System.Drawing.Size(141, 22)
        Me.cmbCat.TabIndex = 28
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(35, 126)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(58, 20)
        Me.lblCategory.Text = "Category:"
        '
        'txtPIN
        '
        Me.txtPIN.Location = New System.Drawing.Point(94, 75)
        Me.txtPIN.MaxLength = 20
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(141, 21)
        Me.txtPIN.TabIndex = 27
        '
        'lblPIN
        '
        Me.lblPIN.Location = New System.Drawing.Point(10, 78)
        Me.lblPIN.Name = "lblPIN"
        Me.lblPIN.Size = New System.Drawing.Size(85, 20)
        Me.lblPIN.Text = "PIN/Password:"
        '
        'txtUN
        '
        Me.txtUN.Location = New System.Drawing.Point(94, 52)
        Me.txtUN.MaxLength = 20
        Me.txtUN.Name = "txtUN"
        Me.txtUN.Size = New System.Drawing.Size(141, 21)
        Me.txtUN.TabIndex = 26
        '
        'lblUN
        '
        Me.lblUN.Location = New System.Drawing.Point(6, 54)
        Me.lblUN.Name = "lblUN"
        Me.lblUN.Size = New System.Drawing.Size(87, 20)
        Me.lblUN.Text = "Ac/User Name:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(94, 29)
        Me.txtTitle.MaxLength = 25
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(141, 21)
        Me.txtTitle.TabIndex = 25
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(60, 31)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(32, 20)
        Me.lblTitle.Text = "Title:"
        '
        'lblEntry
        '
        Me.lblEntry.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEntry.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblEntry.Location = New System.Drawing.Point(4, 4)
        Me.lblEntry.Name = "lblEntry"
        Me.lblEntry.Size = New System.Drawing.Size(88, 20)
        '
        'pnlView
        '
        Me.pnlView.AutoScroll = True
        Me.pnlView.Controls.Add(Me.txtQVNotes)
        Me.pnlView.Controls.Add(Me.btnQVPass)
        Me.pnlView.Controls.Add(Me.txtQVPass)
        Me.pnlView.Controls.Add(Me.lblQVTitle)
        Me.pnlView.Controls.Add(Me.lblViewTitle)
        Me.pnlView.Controls.Add(Me.lbQVUN)
        Me.pnlView.Controls.Add(Me.lblQVCat)
        Me.pnlView.Controls.Add(Me.lblViewNotes)
        Me.pnlView.Controls.Add(Me.lblViewPass)
        Me.pnlView.Controls.Add(Me.lblViewUN)
        Me.pnlView.Controls.Add(Me.lblViewCat)
        Me.pnlView.Controls.Add(Me.btnView)
        Me.pnlView.Controls.Add(Me.cmbEntry)
        Me.pnlView.Controls.Add(Me.lblView3)
        Me.pnlView.Controls.Add(Me.lblView2)
        Me.pnlView.Controls.Add(Me.lblView1)
        Me.pnlView.Location = New System.Drawing.Point(0, 0)
        Me.pnlView.Name = "pnlView"
        Me.pnlView.Size = New System.Drawing.Size(240, 268)
        '
        'txtQVNotes
        '
        Me.txtQVNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQVNotes.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtQVNotes.Location = New System.Drawing.Point(5, 202)
        Me.txtQVNotes.Multiline = True
        Me.txtQVNotes.Name = "txtQVNotes"
        Me.txtQVNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQVNotes.Size = New System.Drawing.Size(228, 65)
        Me.txtQVNotes.TabIndex = 29
        '
        'btnQVPass
        '
        Me.btnQVPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnQVPass.Location = New System.Drawing.Point(114, 157)
        Me.btnQVPass.Name = "btnQVPass"
        Me.btnQVPass.Size = New System.Drawing.Size(119, 20)
        Me.btnQVPass.TabIndex = 16
        Me.btnQVPass.Text = "Show Password"
        '
        'txtQVPass
        '
        Me.txtQVPass.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQVPass.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtQVPass.Location = New System.Drawing.Point(114, 160)
        Me.txtQVPass.Name = "txtQVPass"
        Me.txtQVPass.Size = New System.Drawing.Size(119, 21)
        Me.txtQVPass.TabIndex = 28
        '
        'lblQVTitle
        '
        Me.lblQVTitle.Location = New System.Drawing.Point(114, 87)
        Me.lblQVTitle.Name = "lblQVTitle"
        Me.lblQVTitle.Size = New System.Drawing.Size(100, 20)
        '
        'lblViewTitle
        '
        Me.lblViewTitle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblViewTitle.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblViewTitle.Location = New System.Drawing.Point(80, 88)
        Me.lblViewTitle.Name = "lblViewTitle"
        Me.lblViewTitle.Size = New System.Drawing.Size(33, 20)
        Me.lblViewTitle.Text = "Title:"
        '
        'lbQVUN
        '
        Me.lbQVUN.Location = New System.Drawing.Point(114, 135)
        Me.lbQVUN.Name = "lbQVUN"
        Me.lbQVUN.Size = New System.Drawing.Size(119, 20)
        '
        'lblQVCat
        '
        Me.lblQVCat.Location = New System.Drawing.Point(114, 110)
        Me.lblQVCat.Name = "lblQVCat"
        Me.lblQVCat.Size = New System.Drawing.Size(119, 20)
        '
        'lblViewNotes
        '
        Me.lblViewNotes.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblViewNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblViewNotes.Location = New System.Drawing.Point(4, 183)
        Me.lblViewNotes.Name = "lblViewNotes"
        Me.lblViewNotes.Size = New System.Drawing.Size(41, 20)
        Me.lblViewNotes.Text = "Notes:"
        '
        'lblViewPass
        '
        Me.lblViewPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblViewPass.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblViewPass.Location = New System.Drawing.Point(26, 160)
        Me.lblViewPass.Name = "lblViewPass"
        Me.lblViewPass.Size = New System.Drawing.Size(89, 20)
        Me.lblViewPass.Text = "PIN/Password:"
        '
        'lblViewUN
        '
        Me.lblViewUN.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblViewUN.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblViewUN.Location = New System.Drawing.Point(24, 135)
        Me.lblViewUN.Name = "lblViewUN"
        Me.lblViewUN.Size = New System.Drawing.Size(88, 20)
        Me.lblViewUN.Text = "Ac/User Name:"
        '
        'lblViewCat
        '
        Me.lblViewCat.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblViewCat.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblViewCat.Location = New System.Drawing.Point(4, 110)
        Me.lblViewCat.Name = "lblViewCat"
        Me.lblViewCat.Size = New System.Drawing.Size(108, 20)
        Me.lblViewCat.Text = "Found in category:"
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(204, 52)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(29, 22)
        Me.btnView.TabIndex = 4
        Me.btnView.Text = "GO"
        '
        'cmbEntry
        '
        Me.cmbEntry.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.cmbEntry.Location = New System.Drawing.Point(53, 52)
        Me.cmbEntry.Name = "cmbEntry"
        Me.cmbEntry.Size = New System.Drawing.Size(144, 25)
        Me.cmbEntry.TabIndex = 3
        '
        'lblView3
        '
        Me.lblView3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblView3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblView3.Location = New System.Drawing.Point(4, 56)
        Me.lblView3.Name = "lblView3"
        Me.lblView3.Size = New System.Drawing.Size(48, 18)
        Me.lblView3.Text = "Select:"
        '
        'lblView2
        '
        Me.lblView2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblView2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblView2.Location = New System.Drawing.Point(4, 24)
        Me.lblView2.Name = "lblView2"
        Me.lblView2.Size = New System.Drawing.Size(233, 26)
        Me.lblView2.Text = "Dropdown below will be empty if there is no user created entry."
        '
        'lblView1
        '
        Me.lblView1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblView1.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblView1.Location = New System.Drawing.Point(4, 4)
        Me.lblView1.Name = "lblView1"
        Me.lblView1.Size = New System.Drawing.Size(67, 20)
        Me.lblView1.Text = "Quick View"
        '
        'pnlSearch
        '
        Me.pnlSearch.AutoScroll = True
        Me.pnlSearch.Controls.Add(Me.lblMsg)
        Me.pnlSearch.Controls.Add(Me.txtSNotes)
        Me.pnlSearch.Controls.Add(Me.txtSPass)
        Me.pnlSearch.Controls.Add(Me.pnlProgress)
        Me.pnlSearch.Controls.Add(Me.lblSUN)
        Me.pnlSearch.Controls.Add(Me.lblSearchNotes)
        Me.pnlSearch.Controls.Add(Me.lblSearchPass)
        Me.pnlSearch.Controls.Add(Me.lblSearchUN)
        Me.pnlSearch.Controls.Add(Me.lstView)
        Me.pnlSearch.Controls.Add(Me.btnSearch)
        Me.pnlSearch.Controls.Add(Me.rdSearch2)
        Me.pnlSearch.Controls.Add(Me.txtSearch)
        Me.pnlSearch.Controls.Add(Me.rdSearch1)
        Me.pnlSearch.Controls.Add(Me.lblSearch)
        Me.pnlSearch.Location = New System.Drawing.Point(0, 0)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(240, 268)
        Me.pnlSearch.Visible = False
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblMsg.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblMsg.Location = New System.Drawing.Point(2, 143)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(231, 15)
        Me.lblMsg.Text = "(Tap a entry to view details below. Tap hold to edit.)"
        '
        'txtSNotes
        '
        Me.txtSNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSNotes.Location = New System.Drawing.Point(6, 214)
        Me.txtSNotes.Multiline = True
        Me.txtSNotes.Name = "txtSNotes"
        Me.txtSNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSNotes.Size = New System.Drawing.Size(230, 49)
        Me.txtSNotes.TabIndex = 9
        '
        'txtSPass
        '
        Me.txtSPass.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSPass.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txtSPass.Location = New System.Drawing.Point(94, 178)
        Me.txtSPass.Name = "txtSPass"
        Me.txtSPass.Size = New System.Drawing.Size(142, 21)
        Me.txtSPass.TabIndex = 8
        '
        'pnlProgress
        '
        Me.pnlProgress.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlProgress.Controls.Add(Me.ProgressBar1)
        Me.pnlProgress.Controls.Add(Me.lblLoading)
        Me.pnlProgress.Location = New System.Drawing.Point(5, 74)
        Me.pnlProgress.Name = "pnlProgress"
        Me.pnlProgress.Size = New System.Drawing.Size(230, 40)
        Me.pnlProgress.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 24)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(222, 10)
        '
        'lblLoading
        '
        Me.lblLoading.Location = New System.Drawing.Point(4, 6)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(122, 16)
        '
        'lblSUN
        '
        Me.lblSUN.Location = New System.Drawing.Point(94, 157)
        Me.lblSUN.Name = "lblSUN"
        Me.lblSUN.Size = New System.Drawing.Size(142, 18)
        '
        'lblSearchNotes
        '
        Me.lblSearchNotes.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblSearchNotes.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblSearchNotes.Location = New System.Drawing.Point(4, 199)
        Me.lblSearchNotes.Name = "lblSearchNotes"
        Me.lblSearchNotes.Size = New System.Drawing.Size(40, 15)
        Me.lblSearchNotes.Text = "Notes:"
        '
        'lblSearchPass
        '
        Me.lblSearchPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblSearchPass.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblSearchPass.Location = New System.Drawing.Point(4, 178)
        Me.lblSearchPass.Name = "lblSearchPass"
        Me.lblSearchPass.Size = New System.Drawing.Size(90, 15)
        Me.lblSearchPass.Text = "PIN/Password:"
        '
        'lblSearchUN
        '
        Me.lblSearchUN.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblSearchUN.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblSearchUN.Location = New System.Drawing.Point(4, 157)
        Me.lblSearchUN.Name = "lblSearchUN"
        Me.lblSearchUN.Size = New System.Drawing.Size(89, 15)
        Me.lblSearchUN.Text = "Ac/User Name:"
        '
        'lstView
        '
        Me.lstView.ContextMenu = Me.mnuContext
        Me.lstView.Location = New System.Drawing.Point(4, 45)
        Me.lstView.Name = "lstView"
        Me.lstView.Size = New System.Drawing.Size(232, 97)
        Me.lstView.TabIndex = 5
        '
        'mnuContext
        '
        Me.mnuContext.MenuItems.Add(Me.mnuContextUpdate)
        Me.mnuContext.MenuItems.Add(Me.mnuContextDelete)
        '
        'mnuContextUpdate
        '
        Me.mnuContextUpdate.Text = "Update..."
        '
        'mnuContextDelete
        '
        Me.mnuContextDelete.Text = "Delete"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(206, 21)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(30, 21)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "GO"
        '
        'rdSearch2
        '
        Me.rdSearch2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.rdSearch2.Location = New System.Drawing.Point(172, 21)
        Me.rdSearch2.Name = "rdSearch2"
        Me.rdSearch2.Size = New System.Drawing.Size(35, 20)
        Me.rdSearch2.TabIndex = 3
        Me.rdSearch2.Text = "All"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(69, 21)
        Me.txtSearch.MaxLength = 50
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(100, 21)
        Me.txtSearch.TabIndex = 2
        '
        'rdSearch1
        '
        Me.rdSearch1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.rdSearch1.Location = New System.Drawing.Point(4, 21)
        Me.rdSearch1.Name = "rdSearch1"
        Me.rdSearch1.Size = New System.Drawing.Size(67, 20)
        Me.rdSearch1.TabIndex = 1
        Me.rdSearch1.Text = "Keyword"
        '
        'lblSearch
        '
        Me.lblSearch.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblSearch.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblSearch.Location = New System.Drawing.Point(4, 4)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(78, 19)
        Me.lblSearch.Text = "Search Entry"
        '
        'pnlBackup
        '
        Me.pnlBackup.Controls.Add(Me.btnRestore)
        Me.pnlBackup.Controls.Add(Me.lblTxtRestore)
        Me.pnlBackup.Controls.Add(Me.lblRestore)
        Me.pnlBackup.Controls.Add(Me.lblProgress)
        Me.pnlBackup.Controls.Add(Me.ProgressBar2)
        Me.pnlBackup.Controls.Add(Me.btnBackup)
        Me.pnlBackup.Controls.Add(Me.chkBackup)
        Me.pnlBackup.Controls.Add(Me.cmbBackup)
        Me.pnlBackup.Controls.Add(Me.rdBackup2)
        Me.pnlBackup.Controls.Add(Me.rdBackup1)
        Me.pnlBackup.Controls.Add(Me.lblTxtBackup)
        Me.pnlBackup.Controls.Add(Me.lblBackup)
        Me.pnlBackup.Location = New System.Drawing.Point(0, 0)
        Me.pnlBackup.Name = "pnlBackup"
        Me.pnlBackup.Size = New System.Drawing.Size(240, 268)
        '
        'btnRestore
        '
        Me.btnRestore.Location = New System.Drawing.Point(4, 239)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(100, 20)
        Me.btnRestore.TabIndex = 13
        Me.btnRestore.Text = "Restore"
        '
        'lblTxtRestore
        '
        Me.lblTxtRestore.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblTxtRestore.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblTxtRestore.Location = New System.Drawing.Point(3, 206)
        Me.lblTxtRestore.Name = "lblTxtRestore"
        Me.lblTxtRestore.Size = New System.Drawing.Size(228, 32)
        Me.lblTxtRestore.Text = "Tap 'Restore' button below to restore from the backup."
        '
        'lblRestore
        '
        Me.lblRestore.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblRestore.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblRestore.Location = New System.Drawing.Point(4, 190)
        Me.lblRestore.Name = "lblRestore"
        Me.lblRestore.Size = New System.Drawing.Size(56, 16)
        Me.lblRestore.Text = "Restore"
        '
        'lblProgress
        '
        Me.lblProgress.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblProgress.Location = New System.Drawing.Point(4, 159)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(167, 15)
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(4, 176)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(233, 8)
        '
        'btnBackup
        '
        Me.btnBackup.Location = New System.Drawing.Point(4, 133)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(100, 20)
        Me.btnBackup.TabIndex = 7
        Me.btnBackup.Text = "Backup"
        '
        'chkBackup
        '
        Me.chkBackup.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.chkBackup.Location = New System.Drawing.Point(3, 108)
        Me.chkBackup.Name = "chkBackup"
        Me.chkBackup.Size = New System.Drawing.Size(157, 20)
        Me.chkBackup.TabIndex = 6
        Me.chkBackup.Text = "Backup and clear database"
        '
        'cmbBackup
        '
        Me.cmbBackup.Items.Add("Plain Text")
        Me.cmbBackup.Items.Add("HTML")
        Me.cmbBackup.Items.Add("CSV")
        Me.cmbBackup.Items.Add("XML")
        Me.cmbBackup.Location = New System.Drawing.Point(55, 81)
        Me.cmbBackup.Name = "cmbBackup"
        Me.cmbBackup.Size = New System.Drawing.Size(106, 22)
        Me.cmbBackup.TabIndex = 5
        '
        'rdBackup2
        '
        Me.rdBackup2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.rdBackup2.Location = New System.Drawing.Point(4, 83)
        Me.rdBackup2.Name = "rdBackup2"
        Me.rdBackup2.Size = New System.Drawing.Size(53, 20)
        Me.rdBackup2.TabIndex = 4
        Me.rdBackup2.Text = "Other"
        '
        'rdBackup1
        '
        Me.rdBackup1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.rdBackup1.Location = New System.Drawing.Point(4, 62)
        Me.rdBackup1.Name = "rdBackup1"
        Me.rdBackup1.Size = New System.Drawing.Size(157, 20)
        Me.rdBackup1.TabIndex = 3
        Me.rdBackup1.Text = "Encrypted Backup (Default)"
        '
        'lblTxtBackup
        '
        Me.lblTxtBackup.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblTxtBackup.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblTxtBackup.Location = New System.Drawing.Point(4, 20)
        Me.lblTxtBackup.Name = "lblTxtBackup"
        Me.lblTxtBackup.Size = New System.Drawing.Size(233, 39)
        Me.lblTxtBackup.Text = "Choose an option below and tap 'Backup' button below to create the backup of your" & _
            " stored PIN/Passwords."
        '
        'lblBackup
        '
        Me.lblBackup.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblBackup.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblBackup.Location = New System.Drawing.Point(4, 4)
        Me.lblBackup.Name = "lblBackup"
        Me.lblBackup.Size = New System.Drawing.Size(53, 16)
        Me.lblBackup.Text = "Backup"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'pnlFPass
        '
        Me.pnlFPass.AutoScroll = True
        Me.pnlFPass.Controls.Add(Me.btnResetPass)
        Me.pnlFPass.Controls.Add(Me.lblFP)
        Me.pnlFPass.Controls.Add(Me.txtHintAns)
        Me.pnlFPass.Controls.Add(Me.lblHintQues)
        Me.pnlFPass.Controls.Add(Me.lblForPass)
        Me.pnlFPass.Location = New System.Drawing.Point(0, 0)
        Me.pnlFPass.Name = "pnlFPass"
        Me.pnlFPass.Size = New System.Drawing.Size(240, 268)
        '
        'btnResetPass
        '
        Me.btnResetPass.Location = New System.Drawing.Point(4, 183)
        Me.btnResetPass.Name = "btnResetPass"
        Me.btnResetPass.Size = New System.Drawing.Size(120, 23)
        Me.btnResetPass.TabIndex = 9
        Me.btnResetPass.Text = "Reset Password"
        '
        'lblFP
        '
        Me.lblFP.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblFP.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblFP.Location = New System.Drawing.Point(4, 24)
        Me.lblFP.Name = "lblFP"
        Me.lblFP.Size = New System.Drawing.Size(233, 29)
        Me.lblFP.Text = "Please answer the given hint question below to reset the password."
        '
        'txtHintAns
        '
        Me.txtHintAns.Location = New System.Drawing.Point(4, 115)
        Me.txtHintAns.MaxLength = 100
        Me.txtHintAns.Multiline = True
        Me.txtHintAns.Name = "txtHintAns"
        Me.txtHintAns.Size = New System.Drawing.Size(232, 60)
        Me.txtHintAns.TabIndex = 8
        '
        'lblHintQues
        '
        Me.lblHintQues.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblHintQues.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblHintQues.Location = New System.Drawing.Point(4, 56)
        Me.lblHintQues.Name = "lblHintQues"
        Me.lblHintQues.Size = New System.Drawing.Size(233, 52)
        '
        'lblForPass
        '
        Me.lblForPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblForPass.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblForPass.Location = New System.Drawing.Point(4, 4)
        Me.lblForPass.Name = "lblForPass"
        Me.lblForPass.Size = New System.Drawing.Size(112, 20)
        Me.lblForPass.Text = "Forgot Password"
        '
        'eazyWallet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.pnlFPass)
        Me.Controls.Add(Me.pnlBackup)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.pnlView)
        Me.Controls.Add(Me.pnlEntry)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlLogin)
        Me.Controls.Add(Me.pnlPass)
        Me.Controls.Add(Me.pnlViewCategory)
        Me.Controls.Add(Me.pnlModCategory)
        Me.Controls.Add(Me.pnlAddCategory)
        Me.Controls.Add(Me.pnlAbout)
        Me.Menu = Me.mnuMain
        Me.Name = "eazyWallet"
        Me.Text = "eazyWallet"
        Me.pnlAbout.ResumeLayout(False)
        Me.pnlAddCategory.ResumeLayout(False)
        Me.pnlModCategory.ResumeLayout(False)
        Me.pnlEditCategory.ResumeLayout(False)
        Me.pnlViewCategory.ResumeLayout(False)
        Me.pnlPass.ResumeLayout(False)
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlEntry.ResumeLayout(False)
        Me.pnlGenPass1.ResumeLayout(False)
        Me.pnlGenPass2.ResumeLayout(False)
        Me.pnlView.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlProgress.ResumeLayout(False)
        Me.pnlBackup.ResumeLayout(False)
        Me.pnlFPass.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
