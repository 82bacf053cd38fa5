Imports System.ComponentModel

Public Class MyLiWeBroForm

    ''These constants represent the possible states of the Go/Stop/Refresh(GSR) button's text.
    ''Due to resource constraints, the text label changes instead of the button image...not cool
    Private Const BtnGSRcaption_None As String = "..."
    ''' <summary>
    ''' These captions are both display text and the state keys matched in BtnGoStopRefresh_Click,
    ''' so editing one changes behaviour as well as looks. The "&amp;" marks the Alt access key.
    ''' </summary>
    Private Const BtnGSRcaption_Go As String = "&Go"
    Private Const BtnGSRcaption_Stop As String = "Stop &X"
    Private Const BtnGSRcaption_Refresh As String = "&Refresh"


#Region "Form Events"

    Private Sub MyLiWeBroForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'stuff to do on load--set up the GUI environment
        Me.Size = My.Settings.MainFormSize
        Me.Location = My.Settings.MainFormLocation

        ' CanGoBackChanged and CanGoForwardChanged fire only on a change, so the buttons start
        ' disabled to match an empty history.
        Me.BackToolStripMenuItem.Enabled = False
        Me.ForwardToolStripMenuItem.Enabled = False
        Me.BtnGoBack.Enabled = False
        Me.BtnGoForward.Enabled = False


        ' This is set before the first navigation so script errors on the home page raise no
        ' dialogs.
        Me.MyWebBrowser.ScriptErrorsSuppressed = True
        Me.MyWebBrowser.GoHome()

    End Sub

    ''' <summary>
    ''' Size and location are written back only on close, so a crash keeps the previous session's
    ''' values.
    ''' </summary>
    Private Sub MyLiWeBroForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        'stuff to do when form is closed
        'save app settings
        ' A minimized window's own bounds lie off screen, so its restore bounds are saved instead.
        Dim bounds As System.Drawing.Rectangle = If(Me.WindowState = System.Windows.Forms.FormWindowState.Minimized, Me.RestoreBounds, Me.Bounds)
        My.Settings.MainFormSize = bounds.Size
        My.Settings.MainFormLocation = bounds.Location
        ' Without Save the assignments above last only for this run.
        My.Settings.Save()
    End Sub

#End Region

#Region "File Menu Events"

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' A local file path is passed straight to Navigate, which loads it like any address.
            MyWebBrowser.Navigate(OpenFileDialog1.FileName)
        End If

    End Sub

    Private Sub SaveAsBtnOrMenuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click, BtnSaveAs.Click
        'to save the document

        MyWebBrowser.ShowSaveAsDialog()


    End Sub

    Private Sub PropertiesBtnOrMenuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesToolStripMenuItem.Click, BtnProperties.Click

        'to see the document properties
        MyWebBrowser.ShowPropertiesDialog()

    End Sub

    Private Sub PageSetupMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        'to show page setup options
        MyWebBrowser.ShowPageSetupDialog()

    End Sub

    Private Sub PrintPreviewBtnOrMenuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click, BtnPrintPreview.Click
        'to print Preview the current document
        MyWebBrowser.ShowPrintPreviewDialog()


    End Sub

    Private Sub PrintDlgBtnOrMenuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintDlg.Click, PrintToolStripMenuItem.Click
        'to show the printing options dialog
        MyWebBrowser.ShowPrintDialog()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        'Exit the Application
        Me.Close()
    End Sub

#End Region

#Region "Navigation menu and NavigationPanel event functions"

    Private Sub StopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click
        'Stop loading the current document
        MyWebBrowser.Stop()

    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        'refresh the current page
        MyWebBrowser.Refresh()

    End Sub

    Private Sub GoHomeBtnOrMenuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeToolStripMenuItem.Click, BtnGoHome.Click
        'Navigate to home page

        MyWebBrowser.GoHome()

    End Sub

    Private Sub GoBackBtnOrMenuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackToolStripMenuItem.Click, BtnGoBack.Click

        'Go back one page
        MyWebBrowser.GoBack()
    End Sub

    Private Sub GoForwardBtnOrMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardToolStripMenuItem.Click, BtnGoForward.Click
        'Go forward one page

        MyWebBrowser.GoForward()
    End Sub

    Private Sub GoSearchBtnOrMenuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoSearchToolStripMenuItem.Click, BtnSearch.Click
        'Go to the search page

        MyWebBrowser.GoSearch()
    End Sub

#End Region

#Region "Addressing (Textbox and related functions)"

    Private Sub AddressTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AddressTextBox.KeyDown
        'enter key navigates to the typed address

        If e.KeyCode = Keys.Enter Then

            ' The typed text goes to Navigate unchanged.
            MyWebBrowser.Navigate(AddressTextBox.Text)
        End If

    End Sub

    ''' <summary>
    ''' This runs for programmatic assignments too, so any handler that sets the address also resets
    ''' the caption to Go.
    ''' </summary>
    Private Sub AddressTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddressTextBox.TextChanged

        'runs after each change in the addressTextBox
        If Me.AddressTextBox.Text = "" Then
            Me.BtnGoStopRefresh.Text = BtnGSRcaption_None
            Me.BtnGoStopRefresh.Enabled = False
        Else
            Me.BtnGoStopRefresh.Text = BtnGSRcaption_Go
            Me.BtnGoStopRefresh.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The button's text is its only state record, so the click compares it against the caption
    ''' constants literally. The "..." caption matches no branch, so a click then does nothing.
    ''' </summary>
    Private Sub BtnGoStopRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGoStopRefresh.Click
        'when clicked, should change the value depending on what webpagebrowser's state is...
        Dim StateMirror As String

        StateMirror = Me.BtnGoStopRefresh.Text

        'what is the current state of the button, as reflected in its text?

        If StateMirror = BtnGSRcaption_Go Then
            MyWebBrowser.Navigate(AddressTextBox.Text)
        ElseIf StateMirror = BtnGSRcaption_Stop Then
            MyWebBrowser.Stop()
        ElseIf StateMirror = BtnGSRcaption_Refresh Then
            MyWebBrowser.Refresh()
        End If

    End Sub

#End Region

#Region "NavigationPanel Printing button click event"

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        'quick "just print it" option
        MyWebBrowser.Print()

    End Sub

#End Region

#Region "Web Browser Events Functions"

    ''' <summary>
    ''' Every navigation, including link clicks inside the page, switches the caption to Stop.
    ''' </summary>
    Private Sub MyWebBrowser_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles MyWebBrowser.Navigating

        'give feeback about the currently executing navigation command(outer scope)

        Me.BtnGoStopRefresh.Text = BtnGSRcaption_Stop


    End Sub

    ''' <summary>
    ''' Scales the browser's progress onto the bar's range. For example, 50 of 200 with a bar
    ''' Maximum of 100 gives 25. A MaximumProgress of 0 skips the update; a CurrentProgress of -1
    ''' (download finished) or above MaximumProgress fills the bar.
    ''' </summary>
    Private Sub MyWebBrowser_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles MyWebBrowser.ProgressChanged
        'use a bar to give feedback about the progress of the current navigation command

        If e.MaximumProgress <> 0 Then
            'try to avoid a div by 0 error
            Me.ToolStripProgressBar1.Value = Math.Min(If(e.CurrentProgress < 0, e.MaximumProgress, e.CurrentProgress), e.MaximumProgress) / e.MaximumProgress * ToolStripProgressBar1.Maximum
        End If

    End Sub

    ''' <summary>
    ''' Order matters: the address assignment below raises TextChanged whenever the text differs,
    ''' and that handler sets the caption back to Go. Refresh stays only when the address is
    ''' unchanged.
    ''' </summary>
    Private Sub MyWebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles MyWebBrowser.DocumentCompleted
        'feedback about the completion of the current navigation command(outer scope)
        Me.BtnGoStopRefresh.Text = BtnGSRcaption_Refresh

        'also update address box
        Me.AddressTextBox.Text = Me.MyWebBrowser.Url.AbsoluteUri
    End Sub

    Private Sub MyWebBrowser_DocumentTitleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyWebBrowser.DocumentTitleChanged
        'Change form Title to reflect the WebBrowser Title
        Me.Text = MyWebBrowser.DocumentTitle + " - MyLiWeBro"
    End Sub

    Private Sub MyWebBrowser_StatusTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyWebBrowser.StatusTextChanged
        Me.StatusTextDisplayLabel.Text = Me.MyWebBrowser.StatusText

    End Sub

    ''' <summary>
    ''' This also writes the address, so TextChanged can set the caption to Go before
    ''' DocumentCompleted runs.
    ''' </summary>
    Private Sub MyWebBrowser_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles MyWebBrowser.Navigated
        'gives feeback on the completion of the navigated command(inner scope)

        Me.AddressTextBox.Text = Me.MyWebBrowser.Url.ToString
    End Sub

    Private Sub MyWebBrowser_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyWebBrowser.NewWindow

    End Sub

    Private Sub MyWebBrowser_FileDownload(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyWebBrowser.FileDownload
    End Sub

    ''' <summary>
    ''' Keeps the button and menu item enabled exactly when the history allows going back.
    ''' </summary>
    Private Sub MyWebBrowser_CanGoBackChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyWebBrowser.CanGoBackChanged
        Me.BtnGoBack.Enabled = MyWebBrowser.CanGoBack
        Me.BackToolStripMenuItem.Enabled = MyWebBrowser.CanGoBack
    End Sub

    ''' <summary>
    ''' Keeps the button and menu item enabled exactly when the history allows going forward.
    ''' </summary>
    Private Sub MyWebBrowser_CanGoForwardChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyWebBrowser.CanGoForwardChanged
        Me.BtnGoForward.Enabled = MyWebBrowser.CanGoForward
        Me.ForwardToolStripMenuItem.Enabled = MyWebBrowser.CanGoForward
    End Sub

#End Region

#Region "Tools Menu & Toolbar functions"

    Private Sub InternetControlPanelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InternetControlPanelToolStripMenuItem.Click

        ' Opens Internet Options through the shell, which affects settings shared with this
        ' WebBrowser control.
        Process.Start("inetcpl.cpl")
    End Sub

#End Region

#Region "Help Menu Function Calls"

    Private Sub AboutMyLiWeBroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMyLiWeBroToolStripMenuItem.Click
        ' Modal, so the main window is blocked until the box closes.
        MlwbAboutBox.ShowDialog()

    End Sub

#End Region

End Class
