<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyLiWeBroForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MyLiWeBroForm))
        Me.BtnGoHome = New System.Windows.Forms.Button
        Me.BtnGoForward = New System.Windows.Forms.Button
        Me.BtnPrintDlg = New System.Windows.Forms.Button
        Me.NavigationPanel = New System.Windows.Forms.Panel
        Me.BtnSaveAs = New System.Windows.Forms.Button
        Me.BtnProperties = New System.Windows.Forms.Button
        Me.PrintGroupBox = New System.Windows.Forms.GroupBox
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.BtnPrintPreview = New System.Windows.Forms.Button
        Me.BtnSearch = New System.Windows.Forms.Button
        Me.BtnGoBack = New System.Windows.Forms.Button
        Me.BtnGoStopRefresh = New System.Windows.Forms.Button
        Me.AddressTextBox = New System.Windows.Forms.TextBox
        Me.MenuStripMain = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NavigateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ForwardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GoSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InternetControlPanelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BookmarksToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AddBookmarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManageBookmarksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMyLiWeBroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MyWebBrowser = New System.Windows.Forms.WebBrowser
        Me.MainStatusStrip = New System.Windows.Forms.StatusStrip
        Me.StatusTextDisplayLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.NavigationPanel.SuspendLayout()
        Me.PrintGroupBox.SuspendLayout()
        Me.MenuStripMain.SuspendLayout()
        Me.MainStatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnGoHome
        '
        Me.BtnGoHome.Location = New System.Drawing.Point(9, 32)
        Me.BtnGoHome.Name = "BtnGoHome"
        Me.BtnGoHome.Size = New System.Drawing.Size(75, 23)
        Me.BtnGoHome.TabIndex = 5
        Me.BtnGoHome.Text = "&^ Home"
        Me.BtnGoHome.UseVisualStyleBackColor = True
        '
        'BtnGoForward
        '
        Me.BtnGoForward.Location = New System.Drawing.Point(171, 32)
        Me.BtnGoForward.Name = "BtnGoForward"
        Me.BtnGoForward.Size = New System.Drawing.Size(75, 23)
        Me.BtnGoForward.TabIndex = 3
        Me.BtnGoForward.Text = "Forward -&>"
        Me.BtnGoForward.UseVisualStyleBackColor = True
        '
        'BtnPrintDlg
        '
        Me.BtnPrintDlg.Location = New System.Drawing.Point(58, 32)
        Me.BtnPrintDlg.Name = "BtnPrintDlg"
        Me.BtnPrintDlg.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrintDlg.TabIndex = 2
        Me.BtnPrintDlg.Text = "P. &Dialog"
        Me.BtnPrintDlg.UseVisualStyleBackColor = True
        '
        'NavigationPanel
        '
        Me.NavigationPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NavigationPanel.Controls.Add(Me.BtnSaveAs)
        Me.NavigationPanel.Controls.Add(Me.BtnProperties)
        Me.NavigationPanel.Controls.Add(Me.PrintGroupBox)
        Me.NavigationPanel.Controls.Add(Me.BtnSearch)
        Me.NavigationPanel.Controls.Add(Me.BtnGoHome)
        Me.NavigationPanel.Controls.Add(Me.BtnGoForward)
        Me.NavigationPanel.Controls.Add(Me.BtnGoBack)
        Me.NavigationPanel.Controls.Add(Me.BtnGoStopRefresh)
        Me.NavigationPanel.Controls.Add(Me.AddressTextBox)
        Me.NavigationPanel.Location = New System.Drawing.Point(12, 27)
        Me.NavigationPanel.Name = "NavigationPanel"
        Me.NavigationPanel.Size = New System.Drawing.Size(768, 60)
        Me.NavigationPanel.TabIndex = 1
        '
        'BtnSaveAs
        '
        Me.BtnSaveAs.Location = New System.Drawing.Point(414, 32)
        Me.BtnSaveAs.Name = "BtnSaveAs"
        Me.BtnSaveAs.Size = New System.Drawing.Size(75, 23)
        Me.BtnSaveAs.TabIndex = 7
        Me.BtnSaveAs.Text = "Save &As..."
        Me.BtnSaveAs.UseVisualStyleBackColor = True
        '
        'BtnProperties
        '
        Me.BtnProperties.Location = New System.Drawing.Point(414, 4)
        Me.BtnProperties.Name = "BtnProperties"
        Me.BtnProperties.Size = New System.Drawing.Size(75, 23)
        Me.BtnProperties.TabIndex = 6
        Me.BtnProperties.Text = "Prop&erties"
        Me.BtnProperties.UseVisualStyleBackColor = True
        '
        'PrintGroupBox
        '
        Me.PrintGroupBox.Controls.Add(Me.BtnPrint)
        Me.PrintGroupBox.Controls.Add(Me.BtnPrintDlg)
        Me.PrintGroupBox.Controls.Add(Me.BtnPrintPreview)
        Me.PrintGroupBox.Location = New System.Drawing.Point(495, 0)
        Me.PrintGroupBox.Name = "PrintGroupBox"
        Me.PrintGroupBox.Size = New System.Drawing.Size(144, 58)
        Me.PrintGroupBox.TabIndex = 8
        Me.PrintGroupBox.TabStop = False
        Me.PrintGroupBox.Text = "&Print"
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(6, 13)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(42, 42)
        Me.BtnPrint.TabIndex = 0
        Me.BtnPrint.Text = "Now"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnPrintPreview
        '
        Me.BtnPrintPreview.Location = New System.Drawing.Point(58, 9)
        Me.BtnPrintPreview.Name = "BtnPrintPreview"
        Me.BtnPrintPreview.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrintPreview.TabIndex = 1
        Me.BtnPrintPreview.Text = "Pre&view"
        Me.BtnPrintPreview.UseVisualStyleBackColor = True
        '
        'BtnSearch
        '
        Me.BtnSearch.Location = New System.Drawing.Point(252, 32)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(75, 23)
        Me.BtnSearch.TabIndex = 2
        Me.BtnSearch.Text = "&Search"
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'BtnGoBack
        '
        Me.BtnGoBack.Location = New System.Drawing.Point(90, 32)
        Me.BtnGoBack.Name = "BtnGoBack"
        Me.BtnGoBack.Size = New System.Drawing.Size(75, 23)
        Me.BtnGoBack.TabIndex = 4
        Me.BtnGoBack.Text = "&<- Back"
        Me.BtnGoBack.UseVisualStyleBackColor = True
        '
        'BtnGoStopRefresh
        '
        Me.BtnGoStopRefresh.Location = New System.Drawing.Point(333, 32)
        Me.BtnGoStopRefresh.Name = "BtnGoStopRefresh"
        Me.BtnGoStopRefresh.Size = New System.Drawing.Size(75, 23)
        Me.BtnGoStopRefresh.TabIndex = 1
        Me.BtnGoStopRefresh.Text = "Go/Stop/Refresh"
        Me.BtnGoStopRefresh.UseVisualStyleBackColor = True
        '
        'AddressTextBox
        '
        Me.AddressTextBox.Location = New System.Drawing.Point(9, 6)
        Me.AddressTextBox.Name = "AddressTextBox"
        Me.AddressTextBox.Size = New System.Drawing.Size(399, 20)
        Me.AddressTextBox.TabIndex = 0
        '
        'MenuStripMain
        '
        Me.MenuStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.NavigateToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.BookmarksToolStripMenuItem1, Me.HelpToolStripMenuItem})
        Me.MenuStripMain.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripMain.Name = "MenuStripMain"
        Me.MenuStripMain.Size = New System.Drawing.Size(792, 24)
        Me.MenuStripMain.TabIndex = 2
        Me.MenuStripMain.Text = "Main Menu"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.PropertiesToolStripMenuItem, Me.ToolStripSeparator2, Me.PageSetupToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PropertiesToolStripMenuItem.Text = "Prop&erties"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(145, 6)
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PageSetupToolStripMenuItem.Text = "Page &Setup"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(145, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'NavigateToolStripMenuItem
        '
        Me.NavigateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StopToolStripMenuItem, Me.RefreshToolStripMenuItem, Me.ToolStripSeparator1, Me.HomeToolStripMenuItem, Me.BackToolStripMenuItem, Me.ForwardToolStripMenuItem, Me.GoSearchToolStripMenuItem})
        Me.NavigateToolStripMenuItem.Name = "NavigateToolStripMenuItem"
        Me.NavigateToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.NavigateToolStripMenuItem.Text = "&Navigate"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.StopToolStripMenuItem.Text = "S&top"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.RefreshToolStripMenuItem.Text = "&Refresh"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(122, 6)
        '
        'HomeToolStripMenuItem
        '
        Me.HomeToolStripMenuItem.Name = "HomeToolStripMenuItem"
        Me.HomeToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.HomeToolStripMenuItem.Text = "&Home"
        '
        'BackToolStripMenuItem
        '
        Me.BackToolStripMenuItem.Name = "BackToolStripMenuItem"
        Me.BackToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.BackToolStripMenuItem.Text = "&Back"
        '
        'ForwardToolStripMenuItem
        '
        Me.ForwardToolStripMenuItem.Name = "ForwardToolStripMenuItem"
        Me.ForwardToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ForwardToolStripMenuItem.Text = "&Forward"
        '
        'GoSearchToolStripMenuItem
        '
        Me.GoSearchToolStripMenuItem.Name = "GoSearchToolStripMenuItem"
        Me.GoSearchToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.GoSearchToolStripMenuItem.Text = "&Search"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InternetControlPanelToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'InternetControlPanelToolStripMenuItem
        '
        Me.InternetControlPanelToolStripMenuItem.Name = "InternetControlPanelToolStripMenuItem"
        Me.InternetControlPanelToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.InternetControlPanelToolStripMenuItem.Text = "Internet &Control Panel"
        '
        'BookmarksToolStripMenuItem1
        '
        Me.BookmarksToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddBookmarkToolStripMenuItem, Me.ManageBookmarksToolStripMenuItem, Me.ToolStripSeparator4})
        Me.BookmarksToolStripMenuItem1.Name = "BookmarksToolStripMenuItem1"
        Me.BookmarksToolStripMenuItem1.Size = New System.Drawing.Size(70, 20)
        Me.BookmarksToolStripMenuItem1.Text = "&Bookmarks"
        Me.BookmarksToolStripMenuItem1.Visible = False
        '
        'AddBookmarkToolStripMenuItem
        '
        Me.AddBookmarkToolStripMenuItem.Name = "AddBookmarkToolStripMenuItem"
        Me.AddBookmarkToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.AddBookmarkToolStripMenuItem.Text = "Add Bookmark"
        '
        'ManageBookmarksToolStripMenuItem
        '
        Me.ManageBookmarksToolStripMenuItem.Name = "ManageBookmarksToolStripMenuItem"
        Me.ManageBookmarksToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ManageBookmarksToolStripMenuItem.Text = "Manage Bookmarks"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(174, 6)
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMyLiWeBroToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutMyLiWeBroToolStripMenuItem
        '
        Me.AboutMyLiWeBroToolStripMenuItem.Name = "AboutMyLiWeBroToolStripMenuItem"
        Me.AboutMyLiWeBroToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AboutMyLiWeBroToolStripMenuItem.Text = "&About MyLiWeBro"
        '
        'MyWebBrowser
        '
        Me.MyWebBrowser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyWebBrowser.Location = New System.Drawing.Point(12, 93)
        Me.MyWebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.MyWebBrowser.Name = "MyWebBrowser"
        Me.MyWebBrowser.Size = New System.Drawing.Size(768, 448)
        Me.MyWebBrowser.TabIndex = 0
        '
        'MainStatusStrip
        '
        Me.MainStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusTextDisplayLabel, Me.ToolStripProgressBar1})
        Me.MainStatusStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MainStatusStrip.Location = New System.Drawing.Point(0, 544)
        Me.MainStatusStrip.Name = "MainStatusStrip"
        Me.MainStatusStrip.Size = New System.Drawing.Size(792, 22)
        Me.MainStatusStrip.TabIndex = 3
        Me.MainStatusStrip.Text = "StatusStrip1"
        '
        'StatusTextDisplayLabel
        '
        Me.StatusTextDisplayLabel.Name = "StatusTextDisplayLabel"
        Me.StatusTextDisplayLabel.Size = New System.Drawing.Size(130, 17)
        Me.StatusTextDisplayLabel.Text = "Web Browser Status Text"
        Me.StatusTextDisplayLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MyLiWeBroForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.MainStatusStrip)
        Me.Controls.Add(Me.MyWebBrowser)
        Me.Controls.Add(Me.NavigationPanel)
        Me.Controls.Add(Me.MenuStripMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MyLiWeBroForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MyLiWeBro"
        Me.NavigationPanel.ResumeLayout(False)
        Me.NavigationPanel.PerformLayout()
        Me.PrintGroupBox.ResumeLayout(False)
        Me.MenuStripMain.ResumeLayout(False)
        Me.MenuStripMain.PerformLayout()
        Me.MainStatusStrip.ResumeLayout(False)
        Me.MainStatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnGoHome As System.Windows.Forms.Button
    Friend WithEvents BtnGoForward As System.Windows.Forms.Button
    Friend WithEvents BtnPrintDlg As System.Windows.Forms.Button
    Friend WithEvents NavigationPanel As System.Windows.Forms.Panel
    Friend WithEvents BtnSaveAs As System.Windows.Forms.Button
    Friend WithEvents BtnProperties As System.Windows.Forms.Button
    Friend WithEvents PrintGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnPrintPreview As System.Windows.Forms.Button
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents BtnGoBack As System.Windows.Forms.Button
    Friend WithEvents BtnGoStopRefresh As System.Windows.Forms.Button
    Friend WithEvents AddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MenuStripMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMyLiWeBroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NavigateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BookmarksToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForwardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoSearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddBookmarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyWebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents MainStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents StatusTextDisplayLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InternetControlPanelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManageBookmarksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator

End Class
