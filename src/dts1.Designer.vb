<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dts1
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintCurrentRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintAllRecordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailCurrentRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportCheckedItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckAllRecordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WorkflowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FoldersWorkflowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToDoListsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PastDueToDoListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DueWithin30DaysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordProtectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EncryptionOfDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomAppsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnlockingAppsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelApp = New System.Windows.Forms.Label()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxSearch = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.ButtonShowAll = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.ButtonWorkflow = New System.Windows.Forms.Button()
        Me.ButtonToDo = New System.Windows.Forms.Button()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.flp_summary = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ButtonCopy = New System.Windows.Forms.Button()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkbox_enc = New System.Windows.Forms.CheckBox()
        Me.tlp_detail = New System.Windows.Forms.TableLayoutPanel()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.flp_summary.SuspendLayout()
        Me.tlp_detail.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.WorkflowToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintCurrentRecordToolStripMenuItem, Me.PrintAllRecordsToolStripMenuItem, Me.EmailCurrentRecordToolStripMenuItem, Me.ExportCheckedItemsToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'PrintCurrentRecordToolStripMenuItem
        '
        Me.PrintCurrentRecordToolStripMenuItem.Name = "PrintCurrentRecordToolStripMenuItem"
        Me.PrintCurrentRecordToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.PrintCurrentRecordToolStripMenuItem.Text = "Print Current Record"
        '
        'PrintAllRecordsToolStripMenuItem
        '
        Me.PrintAllRecordsToolStripMenuItem.Name = "PrintAllRecordsToolStripMenuItem"
        Me.PrintAllRecordsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.PrintAllRecordsToolStripMenuItem.Text = "Print All Records"
        '
        'EmailCurrentRecordToolStripMenuItem
        '
        Me.EmailCurrentRecordToolStripMenuItem.Name = "EmailCurrentRecordToolStripMenuItem"
        Me.EmailCurrentRecordToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.EmailCurrentRecordToolStripMenuItem.Text = "Email Current Record"
        '
        'ExportCheckedItemsToolStripMenuItem
        '
        Me.ExportCheckedItemsToolStripMenuItem.Name = "ExportCheckedItemsToolStripMenuItem"
        Me.ExportCheckedItemsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ExportCheckedItemsToolStripMenuItem.Text = "Export Checked Items"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchToolStripMenuItem, Me.CheckAllRecordsToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SearchToolStripMenuItem.Text = "Search"
        '
        'CheckAllRecordsToolStripMenuItem
        '
        Me.CheckAllRecordsToolStripMenuItem.Name = "CheckAllRecordsToolStripMenuItem"
        Me.CheckAllRecordsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CheckAllRecordsToolStripMenuItem.Text = "Check All Records"
        '
        'WorkflowToolStripMenuItem
        '
        Me.WorkflowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FoldersWorkflowToolStripMenuItem, Me.ToDoListsToolStripMenuItem, Me.PastDueToDoListToolStripMenuItem, Me.DueWithin30DaysToolStripMenuItem})
        Me.WorkflowToolStripMenuItem.Name = "WorkflowToolStripMenuItem"
        Me.WorkflowToolStripMenuItem.Size = New System.Drawing.Size(70, 20)
        Me.WorkflowToolStripMenuItem.Text = "&Workflow"
        '
        'FoldersWorkflowToolStripMenuItem
        '
        Me.FoldersWorkflowToolStripMenuItem.Name = "FoldersWorkflowToolStripMenuItem"
        Me.FoldersWorkflowToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.FoldersWorkflowToolStripMenuItem.Text = "Folders/Workflow"
        '
        'ToDoListsToolStripMenuItem
        '
        Me.ToDoListsToolStripMenuItem.Name = "ToDoListsToolStripMenuItem"
        Me.ToDoListsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ToDoListsToolStripMenuItem.Text = "To Do Lists"
        '
        'PastDueToDoListToolStripMenuItem
        '
        Me.PastDueToDoListToolStripMenuItem.Name = "PastDueToDoListToolStripMenuItem"
        Me.PastDueToDoListToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.PastDueToDoListToolStripMenuItem.Text = "Past Due To Do List"
        '
        'DueWithin30DaysToolStripMenuItem
        '
        Me.DueWithin30DaysToolStripMenuItem.Name = "DueWithin30DaysToolStripMenuItem"
        Me.DueWithin30DaysToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DueWithin30DaysToolStripMenuItem.Text = "Due Within 30 Days"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegisterToolStripMenuItem1, Me.VisitWebsiteToolStripMenuItem, Me.AboutToolStripMenuItem, Me.OnlineHelpToolStripMenuItem, Me.PasswordProtectionToolStripMenuItem, Me.EncryptionOfDataToolStripMenuItem, Me.CustomAppsToolStripMenuItem, Me.UnlockingAppsToolStripMenuItem, Me.BuyToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'RegisterToolStripMenuItem1
        '
        Me.RegisterToolStripMenuItem1.Name = "RegisterToolStripMenuItem1"
        Me.RegisterToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.RegisterToolStripMenuItem1.Text = "Register"
        '
        'VisitWebsiteToolStripMenuItem
        '
        Me.VisitWebsiteToolStripMenuItem.Name = "VisitWebsiteToolStripMenuItem"
        Me.VisitWebsiteToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.VisitWebsiteToolStripMenuItem.Text = "Visit Website"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'OnlineHelpToolStripMenuItem
        '
        Me.OnlineHelpToolStripMenuItem.Name = "OnlineHelpToolStripMenuItem"
        Me.OnlineHelpToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.OnlineHelpToolStripMenuItem.Text = "Online Help"
        '
        'PasswordProtectionToolStripMenuItem
        '
        Me.PasswordProtectionToolStripMenuItem.Name = "PasswordProtectionToolStripMenuItem"
        Me.PasswordProtectionToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.PasswordProtectionToolStripMenuItem.Text = "Password Protection"
        '
        'EncryptionOfDataToolStripMenuItem
        '
        Me.EncryptionOfDataToolStripMenuItem.Name = "EncryptionOfDataToolStripMenuItem"
        Me.EncryptionOfDataToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.EncryptionOfDataToolStripMenuItem.Text = "Encryption Of Data"
        '
        'CustomAppsToolStripMenuItem
        '
        Me.CustomAppsToolStripMenuItem.Name = "CustomAppsToolStripMenuItem"
        Me.CustomAppsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CustomAppsToolStripMenuItem.Text = "Custom Apps"
        '
        'UnlockingAppsToolStripMenuItem
        '
        Me.UnlockingAppsToolStripMenuItem.Name = "UnlockingAppsToolStripMenuItem"
        Me.UnlockingAppsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.UnlockingAppsToolStripMenuItem.Text = "Unlocking Apps"
        '
        'BuyToolStripMenuItem
        '
        Me.BuyToolStripMenuItem.Name = "BuyToolStripMenuItem"
        Me.BuyToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.BuyToolStripMenuItem.Text = "Buy"
        '
        'LabelApp
        '
        Me.LabelApp.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelApp.ForeColor = System.Drawing.Color.DarkMagenta
        Me.LabelApp.Location = New System.Drawing.Point(0, 24)
        Me.LabelApp.Name = "LabelApp"
        Me.LabelApp.Size = New System.Drawing.Size(1000, 32)
        Me.LabelApp.TabIndex = 1
        Me.LabelApp.Text = "LabelApp"
        Me.LabelApp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer4.Panel1.Controls.Add(Me.TextBoxSearch)
        Me.SplitContainer4.Panel1.Controls.Add(Me.Button7)
        Me.SplitContainer4.Panel1.Controls.Add(Me.ButtonShowAll)
        Me.SplitContainer4.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer4.Panel1.Controls.Add(Me.ListView1)
        Me.SplitContainer4.Panel1.Controls.Add(Me.LinkLabel3)
        Me.SplitContainer4.Panel1.Controls.Add(Me.LinkLabel4)
        Me.SplitContainer4.Panel1.Controls.Add(Me.LinkLabel5)
        Me.SplitContainer4.Panel1.Controls.Add(Me.LinkLabel6)
        Me.SplitContainer4.Panel1.Controls.Add(Me.ButtonWorkflow)
        Me.SplitContainer4.Panel1.Controls.Add(Me.ButtonToDo)
        Me.SplitContainer4.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 56)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Size = New System.Drawing.Size(1000, 584)
        Me.SplitContainer4.SplitterDistance = 440
        Me.SplitContainer4.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Search:"
        '
        'TextBoxSearch
        '
        Me.TextBoxSearch.Location = New System.Drawing.Point(56, 7)
        Me.TextBoxSearch.Name = "TextBoxSearch"
        Me.TextBoxSearch.Size = New System.Drawing.Size(170, 20)
        Me.TextBoxSearch.TabIndex = 1
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(232, 5)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(50, 23)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "Go"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'ButtonShowAll
        '
        Me.ButtonShowAll.Location = New System.Drawing.Point(288, 5)
        Me.ButtonShowAll.Name = "ButtonShowAll"
        Me.ButtonShowAll.Size = New System.Drawing.Size(70, 23)
        Me.ButtonShowAll.TabIndex = 3
        Me.ButtonShowAll.Text = "Show All"
        Me.ButtonShowAll.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(9, 36)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox2.TabIndex = 4
        Me.CheckBox2.Text = "Check all"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.CheckBoxes = True
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(6, 58)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(428, 446)
        Me.ListView1.TabIndex = 5
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(6, 514)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(40, 13)
        Me.LinkLabel3.TabIndex = 6
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Delete"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(58, 514)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(40, 13)
        Me.LinkLabel4.TabIndex = 7
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Print"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(104, 514)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(40, 13)
        Me.LinkLabel5.TabIndex = 8
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Email"
        '
        'LinkLabel6
        '
        Me.LinkLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New System.Drawing.Point(152, 514)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(40, 13)
        Me.LinkLabel6.TabIndex = 9
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Export"
        '
        'ButtonWorkflow
        '
        Me.ButtonWorkflow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonWorkflow.Location = New System.Drawing.Point(6, 536)
        Me.ButtonWorkflow.Name = "ButtonWorkflow"
        Me.ButtonWorkflow.Size = New System.Drawing.Size(200, 40)
        Me.ButtonWorkflow.TabIndex = 10
        Me.ButtonWorkflow.Text = "Folders / Workflow"
        Me.ButtonWorkflow.UseVisualStyleBackColor = True
        '
        'ButtonToDo
        '
        Me.ButtonToDo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonToDo.Location = New System.Drawing.Point(212, 536)
        Me.ButtonToDo.Name = "ButtonToDo"
        Me.ButtonToDo.Size = New System.Drawing.Size(200, 40)
        Me.ButtonToDo.TabIndex = 11
        Me.ButtonToDo.Text = "To Do Lists / Planning"
        Me.ButtonToDo.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer3.Panel2.Controls.Add(Me.flp_summary)
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer3.Size = New System.Drawing.Size(556, 584)
        Me.SplitContainer3.SplitterDistance = 480
        Me.SplitContainer3.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(556, 480)
        Me.Panel1.TabIndex = 0
        '
        'flp_summary
        '
        Me.flp_summary.Controls.Add(Me.Button5)
        Me.flp_summary.Controls.Add(Me.Button4)
        Me.flp_summary.Controls.Add(Me.Button6)
        Me.flp_summary.Controls.Add(Me.ButtonCopy)
        Me.flp_summary.Controls.Add(Me.LinkLabel7)
        Me.flp_summary.Controls.Add(Me.LinkLabel9)
        Me.flp_summary.Controls.Add(Me.LinkLabel1)
        Me.flp_summary.Controls.Add(Me.LinkLabel8)
        Me.flp_summary.Controls.Add(Me.Label2)
        Me.flp_summary.Controls.Add(Me.chkbox_enc)
        Me.flp_summary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_summary.Location = New System.Drawing.Point(0, 0)
        Me.flp_summary.Name = "flp_summary"
        Me.flp_summary.Size = New System.Drawing.Size(556, 100)
        Me.flp_summary.TabIndex = 0
        '
        'Button5
        '
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 30)
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "Save"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 30)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "Save Encrypted"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 30)
        Me.Button6.TabIndex = 0
        Me.Button6.Text = "Attach"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'ButtonCopy
        '
        Me.ButtonCopy.Name = "ButtonCopy"
        Me.ButtonCopy.Size = New System.Drawing.Size(80, 30)
        Me.ButtonCopy.TabIndex = 0
        Me.ButtonCopy.Text = "Copy"
        Me.ButtonCopy.UseVisualStyleBackColor = True
        '
        'LinkLabel7
        '
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Margin = New System.Windows.Forms.Padding(6, 10, 6, 0)
        Me.LinkLabel7.Size = New System.Drawing.Size(40, 13)
        Me.LinkLabel7.TabIndex = 0
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Reset"
        '
        'LinkLabel9
        '
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Margin = New System.Windows.Forms.Padding(6, 10, 6, 0)
        Me.LinkLabel9.Size = New System.Drawing.Size(40, 13)
        Me.LinkLabel9.TabIndex = 0
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "Reading mode"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(6, 10, 6, 0)
        Me.LinkLabel1.Size = New System.Drawing.Size(40, 13)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Store online"
        '
        'LinkLabel8
        '
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Margin = New System.Windows.Forms.Padding(6, 10, 6, 0)
        Me.LinkLabel8.Size = New System.Drawing.Size(40, 13)
        Me.LinkLabel8.TabIndex = 0
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Close"
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.Label2.Size = New System.Drawing.Size(180, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "The first 3 fields are required."
        '
        'chkbox_enc
        '
        Me.chkbox_enc.Name = "chkbox_enc"
        Me.chkbox_enc.AutoSize = True
        Me.chkbox_enc.Size = New System.Drawing.Size(80, 17)
        Me.chkbox_enc.TabIndex = 0
        Me.chkbox_enc.Text = "Encrypted"
        Me.chkbox_enc.UseVisualStyleBackColor = True
        Me.chkbox_enc.Visible = False
        '
        'tlp_detail
        '
        Me.tlp_detail.ColumnCount = 2
        Me.tlp_detail.Location = New System.Drawing.Point(0, 0)
        Me.tlp_detail.Name = "tlp_detail"
        Me.tlp_detail.RowCount = 1
        Me.tlp_detail.Size = New System.Drawing.Size(500, 400)
        Me.tlp_detail.TabIndex = 0
        '
        'dts1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dts1"
        Me.Controls.Add(Me.SplitContainer4)
        Me.Controls.Add(Me.LabelApp)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "dts1"
        AddHandler Me.ButtonCopy.Click, AddressOf Me.ButtonCopy_Click
        Me.tlp_detail.ResumeLayout(False)
        Me.tlp_detail.PerformLayout()
        Me.flp_summary.ResumeLayout(False)
        Me.flp_summary.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintCurrentRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintAllRecordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailCurrentRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportCheckedItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckAllRecordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WorkflowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FoldersWorkflowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToDoListsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PastDueToDoListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DueWithin30DaysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordProtectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomAppsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnlockingAppsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonShowAll As System.Windows.Forms.Button
    Friend WithEvents ButtonWorkflow As System.Windows.Forms.Button
    Friend WithEvents ButtonToDo As System.Windows.Forms.Button
End Class
