'What a user does, each through Form1 as My.Application opens it, with the stand-in site of stubs/site.
Public Class UserActionTests
    Implements IDisposable

    ''' <summary>
    ''' This is the same Default instance that My.Settings returns inside the application, so values
    ''' set here are what the application's code sees.
    ''' </summary>
    Private ReadOnly settings As WindowsApplication1.My.MySettings = WindowsApplication1.My.MySettings.Default

    Public Sub New()
        ' The test framework builds a new instance for each test, so every test starts from the
        ' default settings rather than from those a previous test stored.
        settings.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The list is a copy because closing a form removes it from OpenForms, and changing a
        ' collection while enumerating it throws.
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Close()
        Next
    End Sub

    Private Function Start() As Form1 'the default instance, as My.Application opens it
        ' Form2 reads the picture through Form1's default instance, so tests must show that same
        ' instance. Once it is closed and disposed, the next access creates a fresh one, which
        ' lets a test start the window twice.
        Dim main As Form1 = WindowsApplication1.My.MyProject.Forms.Form1
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Messages are pumped between checks so that handlers, timers and marshalled callbacks can
    ''' run. The result is the last check, so callers assert True for what must happen and False,
    ''' with a short wait, for what must not.
    ''' </summary>
    Private Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        While Not done() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return done()
    End Function

    Private Sub OnNextForm(ByVal act As Action(Of Form)) 'act runs on the next form that opens, while it is shown
        ' The snapshot is taken now, so this must be called before the action that opens the form.
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        ' A Windows Forms timer ticks on this thread even inside a modal dialog's message loop,
        ' which is how act reaches a dialog while the click that opened it is still blocked.
        Dim poll As New Timer With {.Interval = 100}
        AddHandler poll.Tick, Sub()
                                  Dim opened As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso Not before.Contains(f))
                                  If opened IsNot Nothing Then
                                      ' Stopping before act means this handler serves one form
                                      ' only, and an act that registers another OnNextForm gets
                                      ' its own timer.
                                      poll.Stop()
                                      act(opened)
                                  End If
                              End Sub
        poll.Start()
    End Sub

    Private Sub Accept(ByVal dialog As Form, Optional ByVal fileName As String = Nothing) 'a file dialog or a message box
        ' The name is typed into whichever control has focus, then the dialog's accept button is
        ' pressed.
        If fileName IsNot Nothing Then dialog.ActiveControl.Text = fileName
        CType(dialog.AcceptButton, Button).PerformClick()
    End Sub

    Private Function NewFile() As String
        ' A fresh name per call keeps test runs from reading each other's files.
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".jpg")
    End Function

    Private Function Colour(ByVal picture As Image) As Color
        ' One pixel serves as a cheap fingerprint, and the repetition check below relies on the
        ' site's pictures differing at this point.
        Return CType(picture, Bitmap).GetPixel(5, 5)
    End Function

    <Fact>
    Public Sub StartRestoresTheWindowAndClosingStoresIt()
        ' These are stored before Start so the assertions show the form takes its bounds from the
        ' settings.
        settings.formLocation = New Point(40, 30)
        settings.formSize = New Size(700, 600)
        Dim main As Form1 = Start()
        Assert.Equal(New Point(40, 30), main.Location)
        Assert.Equal(New Size(700, 600), main.Size)
        main.Location = New Point(60, 50)
        ' Only the location changed, so the size written back on close must still be the one first
        ' stored.
        main.Close()
        Assert.Equal(New Point(60, 50), settings.formLocation)
        Assert.Equal(New Size(700, 600), settings.formSize)
        settings.Save() 'as My.Application does on exit
        ' Reloading discards the in-memory values, so what remains proves the save wrote them.
        settings.Reload()
        Assert.Equal(New Point(60, 50), settings.formLocation)
        Assert.Equal("http://localhost:8000/", settings.imageSite) 'kept at its default, it survives too

        settings.formState = FormWindowState.Maximized
        main = Start() 'Mono reads WindowState back as Normal: the bounds tell that the window manager maximized it
        ' The width is polled rather than checked once, giving the window time to be resized.
        Assert.True(WaitFor(Function() main.Width >= Screen.PrimaryScreen.WorkingArea.Width))
    End Sub

    <Fact>
    Public Sub NextWithoutCachingShowsOnePicture()
        settings.cacheCheck = False
        Dim main As Form1 = Start()
        main.nextButton.PerformClick()
        ' While a load runs, the label is shown and Next is disabled, so a second click cannot
        ' start another load.
        Assert.True(main.Label1.Visible AndAlso Not main.nextButton.Enabled)
        Assert.True(WaitFor(Function() main.PictureBox1.Image IsNot Nothing AndAlso Not main.Label1.Visible))
        Assert.True(main.nextButton.Enabled AndAlso main.saveButton.Enabled)
        ' With caching off, no picture is queued in the second box.
        Assert.Null(main.PictureBox2.Image)

        Dim site As New Net.HttpListener() 'a site that answers only once the window is closed
        site.Prefixes.Add("http://localhost:8001/")
        site.Start()
        settings.imageSite = "http://localhost:8001/"
        For Each answer As String In {"<img src=""http://localhost:8000/1.png"">", "no pictures"} 'a load that ends well, then one that fails
            main = Start()
            main.nextButton.PerformClick()
            main.Close()
            Dim page() As Byte = Text.Encoding.ASCII.GetBytes(answer)
            ' Because Close runs before this answer is written, the load completes only after its
            ' form is gone.
            With site.GetContext().Response
                .OutputStream.Write(page, 0, page.Length)
                .Close()
            End With
            Assert.False(WaitFor(Function() Application.OpenForms.Count > 0, 2)) 'the load ends quietly: no error box, no new load
        Next
        site.Stop()
    End Sub

    <Fact>
    Public Sub NextWithCachingAdvancesAtOnceAndRepeatsNone()
        Dim main As Form1 = Start()
        main.nextButton.PerformClick()
        ' Waiting for the sixth box means the queue behind the shown picture has filled before
        ' Next is exercised.
        Assert.True(WaitFor(Function() main.PictureBox6.Image IsNot Nothing))
        Dim shown As New List(Of Color) From {Colour(main.PictureBox1.Image)}
        For i As Integer = 2 To 8 'the site has eight pictures
            Assert.True(WaitFor(Function() main.nextButton.Enabled))
            Dim queued As Image = main.PictureBox2.Image
            main.nextButton.PerformClick()
            ' This is checked without waiting, since with caching on, Next moves the queued
            ' picture into view at once instead of loading.
            Assert.Same(queued, main.PictureBox1.Image)
            shown.Add(Colour(queued))
        Next
        ' Seven clicks after the first picture give eight fingerprints, and eight distinct ones
        ' mean no picture came twice.
        Assert.Equal(8, shown.Distinct().Count())
    End Sub

    <Fact>
    Public Sub UnreachableSiteIsReportedOnceAndNextComesBack()
        ' Nothing is expected to listen on this port, so the request fails quickly.
        settings.imageSite = "http://localhost:9/"
        Dim main As Form1 = Start()
        Dim title As String = Nothing
        OnNextForm(Sub(box)
                       title = box.Text
                       ' Invoke runs the click on the thread that created the box, whichever
                       ' thread showed it.
                       box.Invoke(New MethodInvoker(Sub() Accept(box)))
                   End Sub)
        main.nextButton.PerformClick()
        ' All three conditions together show the error was reported and the form returned to its
        ' idle state.
        Assert.True(WaitFor(Function() title IsNot Nothing AndAlso main.nextButton.Enabled AndAlso Not main.Label1.Visible))
        Assert.Equal("Error", title)
        ' Only Form1 should stay open; a second box within four seconds would mean the failure was
        ' reported again.
        Assert.False(WaitFor(Function() Application.OpenForms.Count > 1, 4)) 'no box again
    End Sub

    <Fact>
    Public Sub SaveWritesTheShownPicture()
        settings.cacheCheck = False
        Dim main As Form1 = Start()
        main.nextButton.PerformClick()
        Assert.True(WaitFor(Function() main.saveButton.Enabled))
        Dim file As String = NewFile()
        ' This is registered before the click, and it answers the dialog that click opens with the
        ' temporary name.
        OnNextForm(Sub(dialog) Accept(dialog, file))
        main.saveButton.PerformClick()
        Using saved As Image = Image.FromFile(file)
            Assert.Equal(main.PictureBox1.Image.Size, saved.Size)
            ' The same size and the same fingerprint pixel show the file holds the displayed
            ' picture.
            Assert.Equal(Colour(main.PictureBox1.Image), Colour(saved))
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickShowsThePictureLargeOnlyWhenThereIsOne()
        settings.cacheCheck = False
        Dim main As Form1 = Start()
        Dim big As Image = Nothing
        OnNextForm(Sub(form)
                       big = CType(form, Form2).PictureBox1.Image
                       form.Close()
                   End Sub)
        ' OnDoubleClick is protected, so reflection raises the DoubleClick event without
        ' simulating mouse input.
        Dim doubleClick = GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        doubleClick.Invoke(main.PictureBox1, {EventArgs.Empty})
        ' With no picture yet, no second window may open within a second. The handler registered
        ' above stays armed for the next double-click.
        Assert.False(WaitFor(Function() Application.OpenForms.Count > 1, 1))
        main.nextButton.PerformClick()
        Assert.True(WaitFor(Function() main.PictureBox1.Image IsNot Nothing))
        doubleClick.Invoke(main.PictureBox1, {EventArgs.Empty})
        ' Form2 shows the very same Image object, not a copy.
        Assert.Same(main.PictureBox1.Image, big)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Dim main As Form1 = Start()
        Dim info As String = Nothing
        OnNextForm(Sub(about)
                       info = CType(about, AboutBox1).infoLabel.Text
                       Accept(about)
                   End Sub)
        main.aboutButton.PerformClick()
        ' The expected text is built the same way as the about box's version line, so the test
        ' follows the assembly version.
        Assert.Contains("Version " & GetType(Form1).Assembly.GetName().Version.ToString(), info)
    End Sub

    <Fact>
    Public Sub SettingsKeepsCachingOnOkAndDropsItOnCancel()
        Dim main As Form1 = Start()
        ' Cancel runs first because the checkbox must start checked both times, which holds only
        ' while the setting is still True, and OK is what sets it False.
        For Each answer As String In {"Cancel", "OK"}
            Dim shown As Boolean = False
            OnNextForm(Sub(dialog)
                           Dim form As WindowsApplication1.settings = dialog
                           shown = form.cacheCheckBox.Checked
                           ' Unchecking before either button shows that Cancel discards the change
                           ' and OK keeps it.
                           form.cacheCheckBox.Checked = False
                           CType(If(answer = "OK", form.AcceptButton, form.CancelButton), Button).PerformClick()
                       End Sub)
            main.settingsButton.PerformClick()
            Assert.True(shown) 'the setting, also after a Cancel
            Assert.Equal(answer = "Cancel", settings.cacheCheck)
        Next
    End Sub

    <Fact>
    Public Sub CreateMakesAndSavesAPoster()
        Dim main As Form1 = Start()
        ' The path is resolved against the test run's working directory, four folders up.
        Dim picture As String = Path.GetFullPath("../../../../stubs/site/1.png")
        Dim file As String = NewFile()
        OnNextForm(Sub(dialog)
                       ' Each inner OnNextForm is registered just before the click that opens its
                       ' dialog, so its snapshot already contains this form and only the new
                       ' dialog matches.
                       Dim make As makeMot = dialog
                       ' Save stays disabled until a poster has been drawn.
                       Assert.False(make.saveButton.Enabled)
                       OnNextForm(Sub(open) Accept(open, picture))
                       make.openButton.PerformClick()
                       ' Each text change redraws the poster, so the saved file carries both
                       ' lines.
                       make.titleBox.Text = "Teamwork"
                       make.lineBox.Text = "None of us is as dumb as all of us."
                       OnNextForm(Sub(save) Accept(save, file))
                       make.saveButton.PerformClick()
                       make.Close()
                   End Sub)
        main.createButton.PerformClick()
        Using source As Bitmap = Image.FromFile(picture), poster As Bitmap = Image.FromFile(file)
            ' The poster is the picture plus one margin on each side, so half the width difference
            ' is the margin; for an 800-pixel picture in a 1000-pixel poster it is 100.
            Dim margin As Integer = (poster.Width - source.Width) \ 2
            ' The text area below the picture makes the poster taller than the picture plus two
            ' margins.
            Assert.True(margin > 0 AndAlso poster.Height > source.Height + 2 * margin)
            ' Both sampled corners lie in the margin, which stays black.
            Assert.Equal(Color.Black.ToArgb(), poster.GetPixel(2, 2).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), poster.GetPixel(2, poster.Height - 3).ToArgb())
            ' The picture is drawn unscaled at (margin, margin), so offsets inside it match the
            ' source pixel for pixel.
            Assert.Equal(source.GetPixel(5, 5), poster.GetPixel(margin + 5, margin + 5))
        End Using
    End Sub
End Class
