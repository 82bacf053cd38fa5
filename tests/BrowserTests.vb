''' <summary>
''' Each job of the browser through MyLiWeBroForm as the program joins it, with the engine stand-in of
''' stubs/mono-webkit (MONO_BROWSER_ENGINE=webkit) as its host. Pages are written to a temporary folder;
''' a slow page comes from an HttpListener on 127.0.0.1.
''' </summary>
<TestFixture>
Public Class BrowserTests

    ''' <summary>
    ''' Registry path under HKEY_CURRENT_USER whose values the home and search tests write and then
    ''' delete; the search test appends its "Search Page" subkey to this path.
    ''' </summary>
    Private Const IEMain As String = "Software\Microsoft\Internet Explorer\Main"
    ''' <summary>
    ''' Set once per run, with a GUID in the folder name so each run gets its own folder;
    ''' StopServing deletes the folder and every page in it.
    ''' </summary>
    Private Shared folder As String
    Private Shared listener As HttpListener
    Private Shared slowUrl As String
    ''' <summary>
    ''' Incremented with Interlocked on listener threads and read on the test thread; tests compare
    ''' it with a value taken just before they click, so requests made by earlier tests do not
    ''' count.
    ''' </summary>
    Private Shared requests As Integer
    ''' <summary>
    ''' Starts closed, so every slow answer waits until a test calls Set; tests call Reset first to
    ''' keep the next request hanging.
    ''' </summary>
    Private Shared ReadOnly release As New ManualResetEvent(False)

#Region "Pages, server and helpers"

    <OneTimeSetUp>
    Public Sub WritePagesAndServe()
        ' The "N" format gives 32 hex digits with no hyphens, which keeps the folder name plain.
        folder = Path.Combine(Path.GetTempPath(), "mlwb-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.WriteAllText(Page("a"), "<html><head><title>Page A</title></head><body>A</body></html>")
        File.WriteAllText(Page("b"), "<html><head><title>Page B</title></head><body>B</body></html>")
        ' Binding to port 0 makes the system choose a free loopback port; the socket is stopped
        ' right away so that HttpListener can take that port.
        Dim port As New TcpListener(IPAddress.Loopback, 0)
        port.Start()
        slowUrl = "http://127.0.0.1:" & CType(port.LocalEndpoint, IPEndPoint).Port & "/"
        port.Stop()
        listener = New HttpListener()
        listener.Prefixes.Add(slowUrl)
        listener.Start()
        ' Only one accept is pending at a time; each callback starts the next accept itself.
        listener.BeginGetContext(AddressOf AnswerWhenReleased, Nothing)
    End Sub

    <OneTimeTearDown>
    Public Sub StopServing()
        ' The gate is opened before the listener closes, so held callbacks wake up and their
        ' writes fail into the caught exceptions instead of blocking forever.
        release.Set()
        listener.Close()
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>Answers each request once the test sets release; a stopped request's answer goes nowhere.</summary>
    Private Shared Sub AnswerWhenReleased(ByVal result As IAsyncResult)
        Try
            Dim context As HttpListenerContext = listener.EndGetContext(result)
            ' The next accept is started before this answer waits, so later requests are still
            ' accepted and counted while this one is held.
            listener.BeginGetContext(AddressOf AnswerWhenReleased, Nothing)
            ' The request is counted before the wait, so a test can see that a request arrived
            ' while its answer is still held back.
            Interlocked.Increment(requests)
            ' Blocks this callback's thread-pool thread, never the UI thread.
            release.WaitOne()
            Dim body As Byte() = Encoding.UTF8.GetBytes("<title>Slow</title>")
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is IOException
        End Try
    End Sub

    Private Shared Function Page(ByVal name As String) As String
        Return Path.Combine(folder, name & ".html")
    End Function

    Private Shared Function PageUrl(ByVal name As String) As String
        ' AbsoluteUri turns the path into a file URL, which is the form the address box shows
        ' after a load.
        Return New Uri(Page(name)).AbsoluteUri
    End Function

    ''' <summary>Pumps the message loop until the condition holds, ten seconds at most.</summary>
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(10)
        Do Until condition()
            If Date.Now > deadline Then Assert.Fail("timed out")
            ' The test runs on the form's thread, so browser events are handled only while this
            ' loop pumps messages; without DoEvents the condition could never change.
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Opens the main form and waits until its home page has loaded.</summary>
    Private Shared Function StartForm() As MyLiWeBroForm
        Dim form As New MyLiWeBroForm
        form.Show()
        WaitFor(Function() form.StatusTextDisplayLabel.Text = "Done")
        Return form
    End Function

    ''' <summary>Types the address and presses Enter, then waits until the page has loaded.</summary>
    Private Shared Sub Go(ByVal form As MyLiWeBroForm, ByVal address As String)
        form.AddressTextBox.Text = address
        ' Clearing the status first means the wait below ends only on a status written by this
        ' navigation, not on the earlier "Done".
        form.StatusTextDisplayLabel.Text = ""
        ' OnKeyDown is protected on Control, so reflection calls it on the address box to raise
        ' KeyDown as if Enter had been pressed.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form.AddressTextBox, New Object() {New KeyEventArgs(Keys.Enter)})
        WaitFor(Function() form.StatusTextDisplayLabel.Text <> "")
    End Sub

    ''' <summary>Clicks the accept button of the next modal dialog once it shows.</summary>
    Private Shared Sub AcceptNextDialog()
        ' The timer ticks on the UI thread while the modal loop pumps messages, so it must be
        ' started before the call that opens the dialog, because that call blocks until the dialog
        ' closes.
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms
                                       If dialog.Modal AndAlso dialog.Visible Then
                                           ' Disposing the timer stops further ticks, so only one
                                           ' dialog is accepted.
                                           timer.Dispose()
                                           CType(dialog.AcceptButton, Button).PerformClick()
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

#End Region

    <Test>
    Public Sub CloseSavesSizeAndPlaceForTheNextStart()
        Dim settings As Global.MyLittleWebBrowser.My.MySettings = Global.MyLittleWebBrowser.My.MySettings.Default
        settings.MainFormSize = New Size(640, 480)
        settings.MainFormLocation = New Point(20, 30)
        ' Saving first makes the first form start from a known size and place.
        settings.Save()
        Using form As MyLiWeBroForm = StartForm()
            Assert.AreEqual(New Size(640, 480), form.Size)
            Assert.AreEqual(New Point(20, 30), form.Location)
            Assert.IsFalse(form.BtnGoBack.Enabled OrElse form.ForwardToolStripMenuItem.Enabled)
            form.Size = New Size(700, 500)
            form.Location = New Point(40, 50)
            ' Closing through Exit writes the new size and place to the settings.
            form.ExitToolStripMenuItem.PerformClick()
        End Using
        ' Reload re-reads the stored values, so the second form proves that they were saved.
        settings.Reload()
        Using form As MyLiWeBroForm = StartForm()
            Assert.AreEqual(New Size(700, 500), form.Size)
            Assert.AreEqual(New Point(40, 50), form.Location)
        End Using
    End Sub

    <Test>
    Public Sub EnterLoadsTheAddressWithStatusProgressCaptionAndTitle()
        Using form As MyLiWeBroForm = StartForm()
            Go(form, PageUrl("a"))
            Assert.AreEqual(PageUrl("a"), form.AddressTextBox.Text)
            Assert.AreEqual("Done", form.StatusTextDisplayLabel.Text)
            Assert.AreEqual(form.ToolStripProgressBar1.Maximum, form.ToolStripProgressBar1.Value)
            Assert.AreEqual("&Refresh", form.BtnGoStopRefresh.Text)
            Assert.AreEqual("Page A - MyLiWeBro", form.Text)
            ' -1 tells that the download has finished; progress may also run past its maximum.
            For Each current As Long In New Long() {-1, 150}
                ' Resetting the bar to zero shows that the handler itself sets it to Maximum.
                form.ToolStripProgressBar1.Value = 0
                ' OnProgressChanged is protected, so reflection raises ProgressChanged with a
                ' total of 100; both -1 and 150 out of 100 must leave the bar at Maximum.
                GetType(WebBrowser).GetMethod("OnProgressChanged", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form.MyWebBrowser, New Object() {New WebBrowserProgressChangedEventArgs(current, 100)})
                Assert.AreEqual(form.ToolStripProgressBar1.Maximum, form.ToolStripProgressBar1.Value)
            Next
        End Using
    End Sub

    <Test>
    Public Sub MissingFileShowsItsErrorAndEndsTheLoad()
        Using form As MyLiWeBroForm = StartForm()
            ' A plain file path is typed, yet the address box then shows it as a file URL.
            Go(form, Page("missing"))
            StringAssert.Contains("missing.html", form.StatusTextDisplayLabel.Text)
            Assert.AreEqual(PageUrl("missing"), form.AddressTextBox.Text)
            Assert.AreEqual("&Refresh", form.BtnGoStopRefresh.Text)
        End Using
    End Sub

    <Test>
    Public Sub GoStopRefreshButtonDoesWhatItsCaptionSays()
        Using form As MyLiWeBroForm = StartForm()
            form.AddressTextBox.Text = ""
            Assert.AreEqual("...", form.BtnGoStopRefresh.Text)
            Assert.IsFalse(form.BtnGoStopRefresh.Enabled)
            form.AddressTextBox.Text = slowUrl
            Assert.AreEqual("&Go", form.BtnGoStopRefresh.Text)
            ' Closing the gate keeps the slow page loading, so the button stays on Stop.
            release.Reset()
            Dim before As Integer = requests
            form.BtnGoStopRefresh.PerformClick()
            Assert.AreEqual("Stop &X", form.BtnGoStopRefresh.Text)
            ' Waiting until the server has the request ensures that Stop cancels a load already in
            ' flight.
            WaitFor(Function() requests = before + 1)
            form.BtnGoStopRefresh.PerformClick()
            WaitFor(Function() form.BtnGoStopRefresh.Text = "&Refresh")
            Assert.AreNotEqual("Done", form.StatusTextDisplayLabel.Text)
            release.Set()
            ' After the stop the caption reads Refresh, and this click sends a second request,
            ' which is answered at once because the gate is open.
            form.BtnGoStopRefresh.PerformClick()
            WaitFor(Function() form.StatusTextDisplayLabel.Text = "Done")
            Assert.AreEqual(before + 2, requests)
            Assert.AreEqual("Slow - MyLiWeBro", form.Text)
        End Using
    End Sub

    <Test>
    Public Sub NavigateMenuStopsAndRefreshes()
        Using form As MyLiWeBroForm = StartForm()
            release.Reset()
            Dim before As Integer = requests
            form.AddressTextBox.Text = slowUrl
            form.BtnGoStopRefresh.PerformClick()
            ' The request must reach the server before Stop, so that the menu item cancels a live
            ' load.
            WaitFor(Function() requests = before + 1)
            form.StopToolStripMenuItem.PerformClick()
            WaitFor(Function() form.BtnGoStopRefresh.Text = "&Refresh")
            release.Set()
            form.RefreshToolStripMenuItem.PerformClick()
            WaitFor(Function() form.StatusTextDisplayLabel.Text = "Done")
            Assert.AreEqual(before + 2, requests)
        End Using
    End Sub

    <Test>
    Public Sub HomeGoesToTheStartPage()
        ' CreateSubKey opens the key for writing, or creates it; Using disposes both the key and
        ' the form.
        Using form As MyLiWeBroForm = StartForm(), main As RegistryKey = Registry.CurrentUser.CreateSubKey(IEMain)
            main.SetValue("Start Page", PageUrl("b"))
            Try
                form.BtnGoHome.PerformClick()
                WaitFor(Function() form.AddressTextBox.Text = PageUrl("b"))
            Finally
                ' The value is deleted in Finally, so it is removed even when WaitFor fails on
                ' timeout.
                main.DeleteValue("Start Page")
            End Try
        End Using
    End Sub

    <Test>
    Public Sub BackAndForwardFollowTheHistoryAndEnableWithIt()
        Using form As MyLiWeBroForm = StartForm()
            Go(form, PageUrl("a"))
            Go(form, PageUrl("b"))
            Assert.IsTrue(form.BtnGoBack.Enabled AndAlso form.BackToolStripMenuItem.Enabled)
            Assert.IsFalse(form.BtnGoForward.Enabled OrElse form.ForwardToolStripMenuItem.Enabled)
            form.BackToolStripMenuItem.PerformClick()
            ' The wait also checks that forward is enabled, because the history buttons update
            ' after the navigation has finished.
            WaitFor(Function() form.AddressTextBox.Text = PageUrl("a") AndAlso form.BtnGoForward.Enabled)
            form.BtnGoForward.PerformClick()
            WaitFor(Function() form.AddressTextBox.Text = PageUrl("b") AndAlso Not form.ForwardToolStripMenuItem.Enabled)
        End Using
    End Sub

    <Test>
    Public Sub SearchGoesToTheDefaultSearchUrl()
        Using form As MyLiWeBroForm = StartForm(), search As RegistryKey = Registry.CurrentUser.CreateSubKey(IEMain & "\Search Page")
            search.SetValue("Default_Search_URL", PageUrl("a"))
            Try
                form.GoSearchToolStripMenuItem.PerformClick()
                WaitFor(Function() form.AddressTextBox.Text = PageUrl("a"))
            Finally
                search.DeleteValue("Default_Search_URL")
            End Try
        End Using
    End Sub

    <Test>
    Public Sub FileOpenLoadsTheChosenFile()
        Using form As MyLiWeBroForm = StartForm()
            ' Presetting FileName makes accepting the dialog choose page b.
            form.OpenFileDialog1.FileName = Page("b")
            ' The timer is armed before the click, because the menu item blocks in the modal
            ' dialog.
            AcceptNextDialog()
            form.OpenToolStripMenuItem.PerformClick()
            WaitFor(Function() form.AddressTextBox.Text = PageUrl("b"))
        End Using
    End Sub

    <Test>
    Public Sub HelpAboutShowsTitleAndVersionUntilOK()
        Using form As MyLiWeBroForm = StartForm()
            AcceptNextDialog()
            form.AboutMyLiWeBroToolStripMenuItem.PerformClick()
            ' This is the default instance kept by My.Forms, so its labels can still be read after
            ' OK has closed it.
            Dim about As MlwbAboutBox = Global.MyLittleWebBrowser.My.MyProject.Forms.MlwbAboutBox
            Assert.AreEqual("MyLiWeBro", about.LabelProductName.Text)
            ' The expected text is built from "Version " and the assembly version in the Load
            ' handler.
            Assert.AreEqual("Version 1.0.0.0", about.LabelVersion.Text)
            Assert.IsFalse(about.Visible)
        End Using
    End Sub

End Class
