Partial Public Class Form1
    Private noRepeat(100000) As String 'used to save repeates of images
    Private m_thread As Threading.Thread
    Private Delegate Sub HideLabelDelegate(ByVal something As Boolean)
    Private Sub nextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextButton.Click 'loades next picture or first picture
        Try
            Timer1.Enabled = True
            If My.Settings.cacheCheck = False Then 'if caching is disabled
                PictureBox1.Image = Nothing
                Label1.Visible = True
                nextButton.Enabled = False
                saveButton.Enabled = False
                Dim t As New Threading.Thread(AddressOf imageGetting)
                t.IsBackground = True 'as m_thread: it does not keep the process running after the form closes
                t.Start()
            ElseIf PictureBox2.Image IsNot Nothing Then 'if there is a picture to advance to
1:              nextButton.Enabled = False
                ' PictureBox2 to PictureBox6 are hidden and hold a queue of up to five prefetched
                ' images. Each advance shifts the queue up by one slot.
                PictureBox1.Image = PictureBox2.Image
                PictureBox2.Image = PictureBox3.Image
                PictureBox3.Image = PictureBox4.Image
                PictureBox4.Image = PictureBox5.Image
                PictureBox5.Image = PictureBox6.Image
                PictureBox6.Image = Nothing 'set last to nothing to signal that more images need to be made
                ' A Thread can be started only once. The Unstarted thread made in Form1_Load is
                ' started here; after that each advance needs a new Thread object.
                If (m_thread.ThreadState And System.Threading.ThreadState.Unstarted) <> 0 Then
                    m_thread.Start() 'start making more images
                Else
                    m_thread.Abort() 'abort previous thread if still alive
                    m_thread = New Threading.Thread(AddressOf imageGetting)
                    m_thread.Start()
                End If
            Else 'for initial start
                PictureBox1.Image = Nothing
                Label1.Visible = True
                nextButton.Enabled = False
                saveButton.Enabled = False
                ' Jumps to label 1 inside the ElseIf branch, so the first start runs the same
                ' shift and thread start as a normal advance. At that point PictureBox2 is empty,
                ' so PictureBox1 stays empty until prefetching fills the queue.
                GoTo 1
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 'exits program
        Me.Close()
    End Sub
    Private Sub saveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveButton.Click
        Try
            Dim outPicture As Bitmap = PictureBox1.Image
            Dim save As New SaveFileDialog() 'save dialog settings
            With save
                .DefaultExt = ".jpg"
                .FileName = "funny"
                .OverwritePrompt = True
                .RestoreDirectory = True
                .Title = "Save Image"
            End With
            Dim result As DialogResult = save.ShowDialog() 'if user gives filename
            If result = Windows.Forms.DialogResult.OK Then
                outPicture.Save(save.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub HideLabel(ByVal something As Boolean)
        Dim worker As Boolean = Me.InvokeRequired
        Try
            ' Controls may only be changed on the UI thread. Invoke runs HideLabel there and
            ' ignores the Boolean.
            If worker Then 'for other thread
                Dim d As New HideLabelDelegate(AddressOf HideLabel)
                Me.Invoke(d, New Object() {something})
            Else
                Label1.Visible = False
                nextButton.Enabled = True
                saveButton.Enabled = True
                nextButton.Focus()
            End If
        Catch ex As Exception
            If worker Then Return 'Invoke failed, as when the form was closed meanwhile: no control may be touched from here
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After a failure on the UI thread, loading the next picture is tried.
            nextButton_Click(Nothing, Nothing)
        End Try
    End Sub
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick 'show image in bigger form
        Try
            If (PictureBox1.Image IsNot Nothing) Then
                Dim makeBig As New Form2
                makeBig.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            nextButton_Click(Nothing, Nothing)
        End Try
    End Sub
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing 'kill all threads and save settings
        ' A minimized state is never saved, so the window never reopens minimized.
        If WindowState <> FormWindowState.Minimized Then
            My.Settings.formState = WindowState
        End If
        ' Bounds are saved only in the Normal state, so the maximized bounds never replace the
        ' restore bounds.
        If (WindowState <> FormWindowState.Minimized) And (WindowState <> FormWindowState.Maximized) Then
            My.Settings.formLocation = Me.Location
            My.Settings.formSize = Me.Size
        End If
        ' Abort only requests the stop, so this loops until the thread has ended. An Unstarted
        ' thread is not alive, so the loop is skipped.
        While m_thread.IsAlive
            m_thread.Abort()
        End While
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load 'load settings
        ' An empty Point means nothing was saved, so a window saved exactly at 0,0 is not
        ' restored.
        If My.Settings.formLocation <> New Point Then
            Me.StartPosition = FormStartPosition.Manual 'else the window is centred again after Load
            Me.Location = My.Settings.formLocation
        End If
        If My.Settings.formSize <> New Size Then
            Me.Size = My.Settings.formSize
        End If
        If (My.Settings.formState <> FormWindowState.Normal) And (My.Settings.formState <> FormWindowState.Minimized) Then
            Me.WindowState = My.Settings.formState
        End If
        nextTooltip.SetToolTip(nextButton, "Next Image") 'settings to images
        m_thread = New Threading.Thread(AddressOf imageGetting)
        ' As a background thread, it does not keep the process running after the form closes.
        m_thread.IsBackground = True
    End Sub
    Private Sub aboutButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aboutButton.Click
        AboutBox1.ShowDialog()
    End Sub
    Private Sub settingsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles settingsButton.Click
        settings.ShowDialog()
    End Sub
    Private Sub createButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles createButton.Click
        makeMot.ShowDialog()
    End Sub
    ''' <summary>
    ''' Timer1 polls every 5 ms. It enables Next as soon as a prefetched image is waiting, and
    ''' otherwise arms Timer2 as a fallback.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If My.Settings.cacheCheck = True Then 'if caching is enabled
            If PictureBox2.Image IsNot Nothing Then
                nextButton.Enabled = True
                Timer2.Enabled = False
            ElseIf (PictureBox2.Image Is Nothing) And (Timer2.Enabled = False) Then
                Timer2.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Timer2 fires after 2500 ms with no prefetched image. It stops the worker and either loads a
    ''' first image or shifts the queue without changing the current picture.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        While m_thread.IsAlive
            m_thread.Abort() 'abort previous thread if still waiting
        End While
        If PictureBox1.Image Is Nothing Then 'set first image
            nextButton_Click(Nothing, Nothing)
        ElseIf PictureBox2.Image Is Nothing Then
            nextButton.Enabled = True
            PictureBox2.Image = PictureBox3.Image
            PictureBox3.Image = PictureBox4.Image
            PictureBox4.Image = PictureBox5.Image
            PictureBox5.Image = PictureBox6.Image
            PictureBox6.Image = Nothing 'set last to nothing to signal that more images need to be made
            If (m_thread.ThreadState And System.Threading.ThreadState.Unstarted) <> 0 Then
                m_thread.Start() 'start making more images
            Else
                m_thread.Abort() 'abort previous thread if still alive
                m_thread = New Threading.Thread(AddressOf imageGetting)
                m_thread.Start()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on a thread: reads the picture site's page and downloads pictures not yet in noRepeat,
    ''' into PictureBox1 when it is empty, then, with caching on, into PictureBox2 to PictureBox6.
    ''' </summary>
    Private Sub imageGetting()
        Dim failure As Exception = Nothing
        Try
            Dim site As New Uri(My.Settings.imageSite)
            Dim client As New Net.WebClient()
            Dim links As New List(Of String)
            For Each link As Match In Regex.Matches(client.DownloadString(site), "(?:href|src)\s*=\s*[""']?([^""'\s>]+\.(?:jpe?g|png|gif))(?=[""'\s>])", RegexOptions.IgnoreCase)
                Dim address As String = New Uri(site, link.Groups(1).Value).AbsoluteUri
                If Not links.Contains(address) Then links.Add(address)
            Next
            If links.Count = 0 Then Throw New Exception("No pictures found at " & site.AbsoluteUri)
            Dim boxes() As PictureBox = {PictureBox1, PictureBox2, PictureBox3, PictureBox4, PictureBox5, PictureBox6}
            Dim random As New Random()
            For Each box As PictureBox In boxes
                If box.Image Is Nothing Then
                    Dim fresh As List(Of String) = links.FindAll(Function(l) Array.IndexOf(noRepeat, l) < 0)
                    If fresh.Count = 0 Then 'all were shown: start over, keeping the pictures still in the boxes
                        Array.Clear(noRepeat, 0, noRepeat.Length)
                        For i As Integer = 0 To boxes.Length - 1
                            If boxes(i).Image IsNot Nothing Then noRepeat(i) = boxes(i).Image.Tag
                        Next
                        fresh = links.FindAll(Function(l) Array.IndexOf(noRepeat, l) < 0)
                        If fresh.Count = 0 Then fresh = links
                    End If
                    Dim address As String = fresh(random.Next(fresh.Count))
                    noRepeat(Array.IndexOf(noRepeat, Nothing)) = address
                    Dim picture As Image = Image.FromStream(New IO.MemoryStream(client.DownloadData(address)))
                    picture.Tag = address
                    box.Image = picture
                    If box Is PictureBox1 Then HideLabel(True)
                    If My.Settings.cacheCheck = False Then Exit For
                End If
            Next
        Catch ex As Threading.ThreadAbortException 'stopped by Form1
        Catch ex As Exception
            failure = ex 'reported after End Try, where a Thread.Abort that a download wrapped still ends the thread
        End Try
        If failure IsNot Nothing Then
            Try
                Me.Invoke(New MethodInvoker(Sub()
                                                Timer1.Enabled = False 'no retries until Next is clicked again
                                                Timer2.Enabled = False
                                                Label1.Visible = False
                                                nextButton.Enabled = True
                                            End Sub))
            Catch ex As Exception 'the form was closed meanwhile: there is no one left to tell
                Return
            End Try
            MessageBox.Show(failure.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
