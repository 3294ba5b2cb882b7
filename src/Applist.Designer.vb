<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Applist
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Applist))
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Buttonphoto = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PasswordProtectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterUnlockCodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtendTrialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnlockAllAppsSubscriptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnlockSingleAppPurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaidForByAReferralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseAnyAppOnSaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomAppsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Buttonhead = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel15 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'LinkLabel9
        '
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Location = New System.Drawing.Point(439, 755)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(156, 13)
        Me.LinkLabel9.TabIndex = 55
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "http://www.trackerapps.example"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(10, 754)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 54
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(23, 755)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(416, 13)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "By continuing to use this software, I agree to the Terms and Conditions as specifi" & _
            "ed on "
        '
        'Buttonphoto
        '
        Me.Buttonphoto.BackColor = System.Drawing.Color.MintCream
        Me.Buttonphoto.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Buttonphoto.FlatAppearance.BorderSize = 2
        Me.Buttonphoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonphoto.ForeColor = System.Drawing.Color.Maroon
        Me.Buttonphoto.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Buttonphoto.Location = New System.Drawing.Point(14, 51)
        Me.Buttonphoto.Name = "Buttonphoto"
        Me.Buttonphoto.Size = New System.Drawing.Size(139, 68)
        Me.Buttonphoto.TabIndex = 56
        Me.Buttonphoto.Text = "Photo Organizer and PhotoBook Creator"
        Me.Buttonphoto.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasswordProtectToolStripMenuItem, Me.EnterUnlockCodesToolStripMenuItem, Me.PurchaseAnyAppOnSaleToolStripMenuItem, Me.AboutToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(991, 24)
        Me.MenuStrip1.TabIndex = 59
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PasswordProtectToolStripMenuItem
        '
        Me.PasswordProtectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.SetPasswordToolStripMenuItem})
        Me.PasswordProtectToolStripMenuItem.Name = "PasswordProtectToolStripMenuItem"
        Me.PasswordProtectToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.PasswordProtectToolStripMenuItem.Text = "&Password Protect"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.HelpToolStripMenuItem1.Text = "&Help"
        '
        'SetPasswordToolStripMenuItem
        '
        Me.SetPasswordToolStripMenuItem.Name = "SetPasswordToolStripMenuItem"
        Me.SetPasswordToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.SetPasswordToolStripMenuItem.Text = "&Set Password"
        '
        'EnterUnlockCodesToolStripMenuItem
        '
        Me.EnterUnlockCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtendTrialToolStripMenuItem, Me.UnlockAllAppsSubscriptionToolStripMenuItem, Me.UnlockSingleAppPurchaseToolStripMenuItem, Me.PaidForByAReferralToolStripMenuItem})
        Me.EnterUnlockCodesToolStripMenuItem.Name = "EnterUnlockCodesToolStripMenuItem"
        Me.EnterUnlockCodesToolStripMenuItem.Size = New System.Drawing.Size(122, 20)
        Me.EnterUnlockCodesToolStripMenuItem.Text = "&Enter Unlock Codes"
        '
        'ExtendTrialToolStripMenuItem
        '
        Me.ExtendTrialToolStripMenuItem.Name = "ExtendTrialToolStripMenuItem"
        Me.ExtendTrialToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ExtendTrialToolStripMenuItem.Text = "&Extend Trial"
        '
        'UnlockAllAppsSubscriptionToolStripMenuItem
        '
        Me.UnlockAllAppsSubscriptionToolStripMenuItem.Name = "UnlockAllAppsSubscriptionToolStripMenuItem"
        Me.UnlockAllAppsSubscriptionToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.UnlockAllAppsSubscriptionToolStripMenuItem.Text = "&Unlock All Apps Subscription"
        '
        'UnlockSingleAppPurchaseToolStripMenuItem
        '
        Me.UnlockSingleAppPurchaseToolStripMenuItem.Name = "UnlockSingleAppPurchaseToolStripMenuItem"
        Me.UnlockSingleAppPurchaseToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.UnlockSingleAppPurchaseToolStripMenuItem.Text = "U&nlock Single App Purchase"
        '
        'PaidForByAReferralToolStripMenuItem
        '
        Me.PaidForByAReferralToolStripMenuItem.Name = "PaidForByAReferralToolStripMenuItem"
        Me.PaidForByAReferralToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.PaidForByAReferralToolStripMenuItem.Text = "&Paid for by a Referral"
        '
        'PurchaseAnyAppOnSaleToolStripMenuItem
        '
        Me.PurchaseAnyAppOnSaleToolStripMenuItem.Name = "PurchaseAnyAppOnSaleToolStripMenuItem"
        Me.PurchaseAnyAppOnSaleToolStripMenuItem.Size = New System.Drawing.Size(155, 20)
        Me.PurchaseAnyAppOnSaleToolStripMenuItem.Text = "Purchase any App on &Sale"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomAppsToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'CustomAppsToolStripMenuItem
        '
        Me.CustomAppsToolStripMenuItem.Name = "CustomAppsToolStripMenuItem"
        Me.CustomAppsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.CustomAppsToolStripMenuItem.Text = "&Custom Apps"
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.MintCream
        Me.Button30.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button30.FlatAppearance.BorderSize = 2
        Me.Button30.ForeColor = System.Drawing.Color.Maroon
        Me.Button30.Location = New System.Drawing.Point(503, 249)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(99, 27)
        Me.Button30.TabIndex = 35
        Me.Button30.Text = "Other Sports"
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.MintCream
        Me.Button29.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button29.FlatAppearance.BorderSize = 2
        Me.Button29.ForeColor = System.Drawing.Color.Maroon
        Me.Button29.Location = New System.Drawing.Point(503, 221)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(99, 22)
        Me.Button29.TabIndex = 34
        Me.Button29.Text = "Cricket"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.MintCream
        Me.Button28.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button28.FlatAppearance.BorderSize = 2
        Me.Button28.ForeColor = System.Drawing.Color.Maroon
        Me.Button28.Location = New System.Drawing.Point(503, 168)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(99, 21)
        Me.Button28.TabIndex = 32
        Me.Button28.Text = "Soccer"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.MintCream
        Me.Button27.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button27.FlatAppearance.BorderSize = 2
        Me.Button27.ForeColor = System.Drawing.Color.Maroon
        Me.Button27.Location = New System.Drawing.Point(503, 195)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(99, 20)
        Me.Button27.TabIndex = 31
        Me.Button27.Text = "Golf"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.MintCream
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button26.FlatAppearance.BorderSize = 2
        Me.Button26.ForeColor = System.Drawing.Color.Maroon
        Me.Button26.Location = New System.Drawing.Point(503, 140)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(99, 22)
        Me.Button26.TabIndex = 30
        Me.Button26.Text = "Hockey"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.MintCream
        Me.Button25.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button25.FlatAppearance.BorderSize = 2
        Me.Button25.ForeColor = System.Drawing.Color.Maroon
        Me.Button25.Location = New System.Drawing.Point(503, 111)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(99, 23)
        Me.Button25.TabIndex = 29
        Me.Button25.Text = "Baseball"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.MintCream
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button24.FlatAppearance.BorderSize = 2
        Me.Button24.ForeColor = System.Drawing.Color.Maroon
        Me.Button24.Location = New System.Drawing.Point(503, 83)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(99, 22)
        Me.Button24.TabIndex = 28
        Me.Button24.Text = "Basketball"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.MintCream
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button23.FlatAppearance.BorderSize = 2
        Me.Button23.ForeColor = System.Drawing.Color.Maroon
        Me.Button23.Location = New System.Drawing.Point(503, 51)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(99, 26)
        Me.Button23.TabIndex = 27
        Me.Button23.Text = "Football"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.MintCream
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button22.FlatAppearance.BorderSize = 2
        Me.Button22.ForeColor = System.Drawing.Color.Maroon
        Me.Button22.Location = New System.Drawing.Point(342, 195)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(130, 20)
        Me.Button22.TabIndex = 23
        Me.Button22.Text = "Journalist Info Mgmt"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.MintCream
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button21.FlatAppearance.BorderSize = 2
        Me.Button21.ForeColor = System.Drawing.Color.Maroon
        Me.Button21.Location = New System.Drawing.Point(342, 168)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(130, 21)
        Me.Button21.TabIndex = 22
        Me.Button21.Text = "Email Templates"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.MintCream
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button20.FlatAppearance.BorderSize = 2
        Me.Button20.ForeColor = System.Drawing.Color.Maroon
        Me.Button20.Location = New System.Drawing.Point(342, 140)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(130, 22)
        Me.Button20.TabIndex = 21
        Me.Button20.Text = "Executive Info"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.MintCream
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button19.FlatAppearance.BorderSize = 2
        Me.Button19.ForeColor = System.Drawing.Color.Maroon
        Me.Button19.Location = New System.Drawing.Point(342, 111)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(130, 23)
        Me.Button19.TabIndex = 20
        Me.Button19.Text = "Weekly Tasks"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.MintCream
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button17.FlatAppearance.BorderSize = 2
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.Maroon
        Me.Button17.Location = New System.Drawing.Point(342, 51)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(130, 26)
        Me.Button17.TabIndex = 18
        Me.Button17.Text = "Sales Leads Tracking"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.MintCream
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button18.FlatAppearance.BorderSize = 2
        Me.Button18.ForeColor = System.Drawing.Color.Maroon
        Me.Button18.Location = New System.Drawing.Point(342, 83)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(130, 22)
        Me.Button18.TabIndex = 19
        Me.Button18.Text = "Marketing Events"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.MintCream
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button16.FlatAppearance.BorderSize = 2
        Me.Button16.ForeColor = System.Drawing.Color.Maroon
        Me.Button16.Location = New System.Drawing.Point(216, 249)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(99, 21)
        Me.Button16.TabIndex = 16
        Me.Button16.Text = "Personal Address"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.MintCream
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button15.FlatAppearance.BorderSize = 2
        Me.Button15.ForeColor = System.Drawing.Color.Maroon
        Me.Button15.Location = New System.Drawing.Point(216, 443)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(99, 22)
        Me.Button15.TabIndex = 15
        Me.Button15.Text = "Friends Address"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.MintCream
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button14.FlatAppearance.BorderSize = 2
        Me.Button14.ForeColor = System.Drawing.Color.Maroon
        Me.Button14.Location = New System.Drawing.Point(216, 418)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(99, 19)
        Me.Button14.TabIndex = 14
        Me.Button14.Text = "Students work"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.MintCream
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button7.FlatAppearance.BorderSize = 2
        Me.Button7.ForeColor = System.Drawing.Color.Maroon
        Me.Button7.Location = New System.Drawing.Point(216, 391)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(99, 21)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "Shopping Lists"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.MintCream
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button8.FlatAppearance.BorderSize = 2
        Me.Button8.ForeColor = System.Drawing.Color.Maroon
        Me.Button8.Location = New System.Drawing.Point(216, 359)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(99, 26)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "Outstanding Debt"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.MintCream
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button10.FlatAppearance.BorderSize = 2
        Me.Button10.ForeColor = System.Drawing.Color.Maroon
        Me.Button10.Location = New System.Drawing.Point(216, 328)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(99, 25)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = "Retirement Accts"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.MintCream
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button6.FlatAppearance.BorderSize = 2
        Me.Button6.ForeColor = System.Drawing.Color.Maroon
        Me.Button6.Location = New System.Drawing.Point(216, 301)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(99, 21)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "Allergies Tracking"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button40
        '
        Me.Button40.BackColor = System.Drawing.Color.MintCream
        Me.Button40.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button40.FlatAppearance.BorderSize = 2
        Me.Button40.ForeColor = System.Drawing.Color.Maroon
        Me.Button40.Location = New System.Drawing.Point(643, 315)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(99, 24)
        Me.Button40.TabIndex = 47
        Me.Button40.Text = "Custom 10"
        Me.Button40.UseVisualStyleBackColor = False
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.MintCream
        Me.Button39.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button39.FlatAppearance.BorderSize = 2
        Me.Button39.ForeColor = System.Drawing.Color.Maroon
        Me.Button39.Location = New System.Drawing.Point(643, 282)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(99, 27)
        Me.Button39.TabIndex = 46
        Me.Button39.Text = "Custom 9"
        Me.Button39.UseVisualStyleBackColor = False
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.Color.MintCream
        Me.Button38.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button38.FlatAppearance.BorderSize = 2
        Me.Button38.ForeColor = System.Drawing.Color.Maroon
        Me.Button38.Location = New System.Drawing.Point(643, 249)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(99, 27)
        Me.Button38.TabIndex = 45
        Me.Button38.Text = "Custom 8"
        Me.Button38.UseVisualStyleBackColor = False
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.MintCream
        Me.Button37.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button37.FlatAppearance.BorderSize = 2
        Me.Button37.ForeColor = System.Drawing.Color.Maroon
        Me.Button37.Location = New System.Drawing.Point(643, 221)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(99, 22)
        Me.Button37.TabIndex = 44
        Me.Button37.Text = "Custom 7"
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.Color.MintCream
        Me.Button36.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button36.FlatAppearance.BorderSize = 2
        Me.Button36.ForeColor = System.Drawing.Color.Maroon
        Me.Button36.Location = New System.Drawing.Point(643, 195)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(99, 20)
        Me.Button36.TabIndex = 42
        Me.Button36.Text = "Custom 6"
        Me.Button36.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.MintCream
        Me.Button35.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button35.FlatAppearance.BorderSize = 2
        Me.Button35.ForeColor = System.Drawing.Color.Maroon
        Me.Button35.Location = New System.Drawing.Point(643, 168)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(99, 21)
        Me.Button35.TabIndex = 41
        Me.Button35.Text = "Custom 5"
        Me.Button35.UseVisualStyleBackColor = False
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.MintCream
        Me.Button34.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button34.FlatAppearance.BorderSize = 2
        Me.Button34.ForeColor = System.Drawing.Color.Maroon
        Me.Button34.Location = New System.Drawing.Point(643, 140)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(99, 22)
        Me.Button34.TabIndex = 40
        Me.Button34.Text = "Custom 4"
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.MintCream
        Me.Button33.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button33.FlatAppearance.BorderSize = 2
        Me.Button33.ForeColor = System.Drawing.Color.Maroon
        Me.Button33.Location = New System.Drawing.Point(643, 111)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(99, 23)
        Me.Button33.TabIndex = 39
        Me.Button33.Text = "Custom 3"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.MintCream
        Me.Button32.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button32.FlatAppearance.BorderSize = 2
        Me.Button32.ForeColor = System.Drawing.Color.Maroon
        Me.Button32.Location = New System.Drawing.Point(643, 83)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(99, 22)
        Me.Button32.TabIndex = 38
        Me.Button32.Text = "Custom 2"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.MintCream
        Me.Button31.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button31.FlatAppearance.BorderSize = 2
        Me.Button31.ForeColor = System.Drawing.Color.Maroon
        Me.Button31.Location = New System.Drawing.Point(643, 51)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(99, 26)
        Me.Button31.TabIndex = 37
        Me.Button31.Text = "Custom 1"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.MintCream
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button12.FlatAppearance.BorderSize = 2
        Me.Button12.ForeColor = System.Drawing.Color.Maroon
        Me.Button12.Location = New System.Drawing.Point(216, 276)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(99, 19)
        Me.Button12.TabIndex = 12
        Me.Button12.Text = "Weight - Exercise"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.MintCream
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button9.FlatAppearance.BorderSize = 2
        Me.Button9.ForeColor = System.Drawing.Color.Maroon
        Me.Button9.Location = New System.Drawing.Point(342, 221)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(130, 22)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "Job Tracking"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.MintCream
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button11.FlatAppearance.BorderSize = 2
        Me.Button11.ForeColor = System.Drawing.Color.Maroon
        Me.Button11.Location = New System.Drawing.Point(216, 221)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(99, 22)
        Me.Button11.TabIndex = 11
        Me.Button11.Text = "Kids Activities"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.MintCream
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button13.FlatAppearance.BorderSize = 2
        Me.Button13.ForeColor = System.Drawing.Color.Maroon
        Me.Button13.Location = New System.Drawing.Point(216, 195)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(99, 20)
        Me.Button13.TabIndex = 13
        Me.Button13.Text = "Travel Records"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.MintCream
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button3.FlatAppearance.BorderSize = 2
        Me.Button3.ForeColor = System.Drawing.Color.Maroon
        Me.Button3.Location = New System.Drawing.Point(216, 168)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(99, 21)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Car Servicing"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.MintCream
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button4.FlatAppearance.BorderSize = 2
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Maroon
        Me.Button4.Location = New System.Drawing.Point(216, 83)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(99, 22)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Passwords"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.MintCream
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button5.FlatAppearance.BorderSize = 2
        Me.Button5.ForeColor = System.Drawing.Color.Maroon
        Me.Button5.Location = New System.Drawing.Point(216, 140)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(99, 22)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Books Read"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.MintCream
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button2.FlatAppearance.BorderSize = 2
        Me.Button2.ForeColor = System.Drawing.Color.Maroon
        Me.Button2.Location = New System.Drawing.Point(216, 111)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(99, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Home Repair"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.MintCream
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button1.FlatAppearance.BorderSize = 2
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Maroon
        Me.Button1.Location = New System.Drawing.Point(216, 51)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(99, 26)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Health Records"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(412, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Other Apps already in this bundle (7 day free trial):"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(135, 102)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(185, 13)
        Me.LinkLabel1.TabIndex = 49
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Online Storage for all Apps (Free Trial)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(7, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 27)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "MyDataHelper"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(149, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 16)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "by EvraNo LLC"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(432, 17)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Largest selection of Personal Data Tracking software in one bundle"
        '
        'Buttonhead
        '
        Me.Buttonhead.BackColor = System.Drawing.Color.MintCream
        Me.Buttonhead.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Buttonhead.FlatAppearance.BorderSize = 2
        Me.Buttonhead.ForeColor = System.Drawing.Color.Maroon
        Me.Buttonhead.Location = New System.Drawing.Point(135, 118)
        Me.Buttonhead.Name = "Buttonhead"
        Me.Buttonhead.Size = New System.Drawing.Size(99, 36)
        Me.Buttonhead.TabIndex = 68
        Me.Buttonhead.Text = "Personal Address History"
        Me.Buttonhead.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.Button42)
        Me.Panel1.Controls.Add(Me.Button41)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.LinkLabel14)
        Me.Panel1.Controls.Add(Me.LinkLabel13)
        Me.Panel1.Controls.Add(Me.LinkLabel12)
        Me.Panel1.Controls.Add(Me.LinkLabel11)
        Me.Panel1.Controls.Add(Me.LinkLabel10)
        Me.Panel1.Controls.Add(Me.LinkLabel8)
        Me.Panel1.Controls.Add(Me.LinkLabel7)
        Me.Panel1.Controls.Add(Me.LinkLabel6)
        Me.Panel1.Controls.Add(Me.LinkLabel5)
        Me.Panel1.Controls.Add(Me.LinkLabel4)
        Me.Panel1.Controls.Add(Me.LinkLabel3)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(802, 212)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(178, 563)
        Me.Panel1.TabIndex = 69
        '
        'Button42
        '
        Me.Button42.BackgroundImage = CType(resources.GetObject("Button42.BackgroundImage"), System.Drawing.Image)
        Me.Button42.Location = New System.Drawing.Point(32, 250)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(121, 155)
        Me.Button42.TabIndex = 80
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.BackgroundImage = CType(resources.GetObject("Button41.BackgroundImage"), System.Drawing.Image)
        Me.Button41.Location = New System.Drawing.Point(32, 408)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(121, 155)
        Me.Button41.TabIndex = 79
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(9, 235)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(166, 16)
        Me.Label11.TabIndex = 77
        Me.Label11.Text = "Option 3: Write in a Book"
        '
        'LinkLabel14
        '
        Me.LinkLabel14.AutoSize = True
        Me.LinkLabel14.Location = New System.Drawing.Point(36, 221)
        Me.LinkLabel14.Name = "LinkLabel14"
        Me.LinkLabel14.Size = New System.Drawing.Size(107, 13)
        Me.LinkLabel14.TabIndex = 76
        Me.LinkLabel14.TabStop = True
        Me.LinkLabel14.Text = "Create a Custom App"
        '
        'LinkLabel13
        '
        Me.LinkLabel13.AutoSize = True
        Me.LinkLabel13.Location = New System.Drawing.Point(35, 207)
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.LinkLabel13.Size = New System.Drawing.Size(81, 13)
        Me.LinkLabel13.TabIndex = 75
        Me.LinkLabel13.TabStop = True
        Me.LinkLabel13.Text = "Full List of Apps"
        '
        'LinkLabel12
        '
        Me.LinkLabel12.AutoSize = True
        Me.LinkLabel12.Location = New System.Drawing.Point(34, 194)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Size = New System.Drawing.Size(90, 13)
        Me.LinkLabel12.TabIndex = 74
        Me.LinkLabel12.TabStop = True
        Me.LinkLabel12.Text = "Marketing Events"
        '
        'LinkLabel11
        '
        Me.LinkLabel11.AutoSize = True
        Me.LinkLabel11.Location = New System.Drawing.Point(34, 181)
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.Size = New System.Drawing.Size(65, 13)
        Me.LinkLabel11.TabIndex = 73
        Me.LinkLabel11.TabStop = True
        Me.LinkLabel11.Text = "Sales Leads"
        '
        'LinkLabel10
        '
        Me.LinkLabel10.AutoSize = True
        Me.LinkLabel10.Location = New System.Drawing.Point(34, 168)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Size = New System.Drawing.Size(102, 13)
        Me.LinkLabel10.TabIndex = 72
        Me.LinkLabel10.TabStop = True
        Me.LinkLabel10.Text = "Student coursework"
        '
        'LinkLabel8
        '
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Location = New System.Drawing.Point(33, 155)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(66, 13)
        Me.LinkLabel8.TabIndex = 71
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Books Read"
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Location = New System.Drawing.Point(32, 142)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(63, 13)
        Me.LinkLabel7.TabIndex = 70
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Travel Logs"
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New System.Drawing.Point(33, 129)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(72, 13)
        Me.LinkLabel6.TabIndex = 69
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Kids Activities"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(33, 115)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(57, 13)
        Me.LinkLabel5.TabIndex = 68
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Car Repair"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(32, 101)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(100, 13)
        Me.LinkLabel4.TabIndex = 67
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Home Maintenance"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(32, 87)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(81, 13)
        Me.LinkLabel3.TabIndex = 66
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Health Records"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(9, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(146, 16)
        Me.Label10.TabIndex = 65
        Me.Label10.Text = "Option 2: Online Apps"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(29, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 13)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "See Buttons on the left"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(11, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(167, 16)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "Option 1: Download Apps"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Comic Sans MS", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Green
        Me.Label6.Location = New System.Drawing.Point(9, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 27)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "MyDataHelper"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(7, 72)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(207, 13)
        Me.LinkLabel2.TabIndex = 70
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Like or Follow on Facebook for promotions"
        '
        'LinkLabel15
        '
        Me.LinkLabel15.AutoSize = True
        Me.LinkLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel15.Location = New System.Drawing.Point(13, 250)
        Me.LinkLabel15.Name = "LinkLabel15"
        Me.LinkLabel15.Size = New System.Drawing.Size(85, 18)
        Me.LinkLabel15.TabIndex = 71
        Me.LinkLabel15.TabStop = True
        Me.LinkLabel15.Text = "Extend Trial"
        '
        'LinkLabel16
        '
        Me.LinkLabel16.AutoSize = True
        Me.LinkLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel16.Location = New System.Drawing.Point(115, 250)
        Me.LinkLabel16.Name = "LinkLabel16"
        Me.LinkLabel16.Size = New System.Drawing.Size(503, 18)
        Me.LinkLabel16.TabIndex = 74
        Me.LinkLabel16.TabStop = True
        Me.LinkLabel16.Text = "Unlock All Apps - subscribe for as low as 99 cents/mo. - First Month FREE "
        '
        'LinkLabel17
        '
        Me.LinkLabel17.AutoSize = True
        Me.LinkLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel17.Location = New System.Drawing.Point(656, 250)
        Me.LinkLabel17.Name = "LinkLabel17"
        Me.LinkLabel17.Size = New System.Drawing.Size(140, 18)
        Me.LinkLabel17.TabIndex = 75
        Me.LinkLabel17.TabStop = True
        Me.LinkLabel17.Text = "Existing subscribers"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Button45)
        Me.Panel2.Controls.Add(Me.Button44)
        Me.Panel2.Controls.Add(Me.Button43)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Button15)
        Me.Panel2.Controls.Add(Me.Button14)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Controls.Add(Me.Button10)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button12)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Button40)
        Me.Panel2.Controls.Add(Me.Button39)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Button38)
        Me.Panel2.Controls.Add(Me.Button37)
        Me.Panel2.Controls.Add(Me.Button36)
        Me.Panel2.Controls.Add(Me.Button16)
        Me.Panel2.Controls.Add(Me.Button35)
        Me.Panel2.Controls.Add(Me.Button34)
        Me.Panel2.Controls.Add(Me.Button33)
        Me.Panel2.Controls.Add(Me.Button32)
        Me.Panel2.Controls.Add(Me.Button31)
        Me.Panel2.Controls.Add(Me.Button30)
        Me.Panel2.Controls.Add(Me.Button29)
        Me.Panel2.Controls.Add(Me.Button27)
        Me.Panel2.Controls.Add(Me.Button26)
        Me.Panel2.Controls.Add(Me.Button28)
        Me.Panel2.Controls.Add(Me.Button25)
        Me.Panel2.Controls.Add(Me.Button24)
        Me.Panel2.Controls.Add(Me.Button23)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.Button11)
        Me.Panel2.Controls.Add(Me.Button13)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Buttonphoto)
        Me.Panel2.Controls.Add(Me.Button17)
        Me.Panel2.Controls.Add(Me.Button18)
        Me.Panel2.Controls.Add(Me.Button19)
        Me.Panel2.Controls.Add(Me.Button20)
        Me.Panel2.Controls.Add(Me.Button21)
        Me.Panel2.Controls.Add(Me.Button22)
        Me.Panel2.Location = New System.Drawing.Point(16, 271)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(780, 465)
        Me.Panel2.TabIndex = 76
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.Color.MintCream
        Me.Button44.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button44.FlatAppearance.BorderSize = 2
        Me.Button44.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.ForeColor = System.Drawing.Color.Maroon
        Me.Button44.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button44.Location = New System.Drawing.Point(14, 180)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(139, 49)
        Me.Button44.TabIndex = 63
        Me.Button44.Text = "Save2Spend Home Budgeting"
        Me.Button44.UseVisualStyleBackColor = False
        '
        'Button43
        '
        Me.Button43.BackColor = System.Drawing.Color.MintCream
        Me.Button43.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button43.FlatAppearance.BorderSize = 2
        Me.Button43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.ForeColor = System.Drawing.Color.Maroon
        Me.Button43.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button43.Location = New System.Drawing.Point(14, 125)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(139, 49)
        Me.Button43.TabIndex = 62
        Me.Button43.Text = "IntelliCustom Resumes"
        Me.Button43.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(493, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(123, 24)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "Sports Apps"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(622, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(134, 24)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "Custom Apps"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(338, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(148, 24)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "Business Apps"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(202, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 24)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "Home Apps"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(20, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 24)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "Special Apps"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 20)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(426, 159)
        Me.WebBrowser1.TabIndex = 77
        Me.WebBrowser1.TabStop = False
        Me.WebBrowser1.Visible = False
        Me.WebBrowser1.WebBrowserShortcutsEnabled = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(167, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 17)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "Apps Sponsor:"
        Me.Label8.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.WebBrowser1)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Location = New System.Drawing.Point(541, 27)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(426, 179)
        Me.Panel3.TabIndex = 79
        Me.Panel3.Visible = False
        '
        'Button45
        '
        Me.Button45.BackColor = System.Drawing.Color.MintCream
        Me.Button45.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button45.FlatAppearance.BorderSize = 2
        Me.Button45.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.ForeColor = System.Drawing.Color.Maroon
        Me.Button45.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button45.Location = New System.Drawing.Point(14, 235)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(139, 49)
        Me.Button45.TabIndex = 64
        Me.Button45.Text = "Team2Manage for Managers"
        Me.Button45.UseVisualStyleBackColor = False
        '
        'Applist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(991, 778)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.LinkLabel17)
        Me.Controls.Add(Me.LinkLabel16)
        Me.Controls.Add(Me.LinkLabel15)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Buttonhead)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LinkLabel9)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Applist"
        Me.Text = "Data Tracking Apps List"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Buttonphoto As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PasswordProtectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseAnyAppOnSaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomAppsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
End Class
