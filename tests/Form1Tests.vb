' Drives Form1 as a user would, against the Tumblr stand-in (stubs/TumblrStub) on loopback.
Public Class Form1Tests
   Implements IDisposable

   Private Shared ReadOnly Blogs As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
   Private ReadOnly form As New sytaTia.Form1
   ''' <summary>
   ''' A fresh name for each test instance keeps one test's images out of another's results, and
   ''' also names its Save to folder.
   ''' </summary>
   Private ReadOnly name As String = "blog" & Guid.NewGuid().ToString("N")

   Shared Sub New()
      Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
      probe.Start()
      Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
      probe.Stop()
      Call New Threading.Thread(Sub() TumblrStub.Program.Serve(port, Blogs)) With {.IsBackground = True}.Start()
      Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & port)
      ' Gives the background listener time to start before the first test sends a request.
      Threading.Thread.Sleep(1000)
   End Sub

   Public Sub New()
      form.Show()
   End Sub

   Public Sub Dispose() Implements IDisposable.Dispose
      form.Dispose()
   End Sub

   ' Clicks the button while a timer answers each dialog that it opens with the answer's button,
   ' keeping the text of each message box.
   Private Function Click(ByVal button As Button, Optional ByVal answer As String = "OK") As List(Of String)
      Dim said As New List(Of String)
      ' This timer ticks on the UI thread, so it still fires while PerformClick is blocked inside
      ' a modal dialog's message loop.
      Dim timer As New Timer With {.Interval = 100}
      AddHandler timer.Tick,
         Sub()
            ' Any open form other than the one under test counts as a dialog; ToList copies the
            ' set so closing a dialog doesn't change it mid-loop.
            For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(open) open IsNot form).ToList()
               ' The msgbox_text field is private, so it is read by reflection; a dialog without
               ' it adds Nothing.
               said.Add(CStr(dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(dialog)))
               ' First throws if no button carries the answer's text.
               dialog.Controls.OfType(Of Button)().First(Function(choice) choice.Text = answer).PerformClick()
            Next
         End Sub
      timer.Start()
      button.PerformClick()
      timer.Dispose()
      Return said
   End Function

   ' Writes count images for the blog, the last one newest, and finds them.
   Private Function Find(ByVal count As Integer) As List(Of String)
      ' CreateDirectory also returns a folder that already exists, so calling Find again adds to
      ' the same blog.
      Dim blog As String = IO.Directory.CreateDirectory(IO.Path.Combine(Blogs, name)).FullName
      For i As Integer = 1 To count
         Dim image As String = IO.Path.Combine(blog, i & ".png")
         ' The first byte differs per image so the byte comparisons catch a swapped file.
         IO.File.WriteAllBytes(image, New Byte() {CByte(i), 1, 2, 3})
         IO.File.SetLastWriteTimeUtc(image, DateTime.UtcNow.AddMinutes(i))
      Next
      form.txtAccountName.Text = name
      Return Click(form.btnExtractImages)
   End Function

   ' Chooses a new folder with Save to... and returns it.
   Private Function SaveTo() As String
      Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), name)).FullName
      ' Presetting the path means answering OK chooses this folder.
      form.fbdSaveTo.SelectedPath = folder
      Click(form.btnSaveTo)
      Return folder
   End Function

   <Fact>
   Public Sub TheProgramStartsWithTheLogoAndEveryStepDisabled()
      Using program As Process = Process.Start("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sytaTia.exe") & """")
         ' A false result means the program was still running after three seconds rather than
         ' failing at start-up.
         Assert.False(program.WaitForExit(3000))
         program.Kill()
      End Using
      Assert.Equal(New Drawing.Size(240, 96), form.PictureBox1.Image.Size)
      Assert.False(form.btnExtractImages.Enabled)
      Assert.False(form.btnSaveTo.Enabled)
      Assert.False(form.btnRun.Enabled)
   End Sub

   <Fact>
   Public Sub TypingAUsernameEnablesFindImagesAndEmptyingItDisablesIt()
      form.txtAccountName.Text = "alice"
      Assert.True(form.btnExtractImages.Enabled)
      form.txtAccountName.Text = ""
      Assert.False(form.btnExtractImages.Enabled)
   End Sub

   <Fact>
   Public Sub FindImagesKeepsTheFiveNewestAddresses()
      Find(7)
      Assert.Equal({"Images Found And Ready To Download"}, Click(form.btnExtractImages))
      Dim host As String = "http://" & name & ".tumblr.com/"
      ' Find(7) is followed by a second click, and either way only 7.png down to 3.png are kept,
      ' each followed by a bar.
      Assert.Equal(host & "7.png|" & host & "6.png|" & host & "5.png|" & host & "4.png|" & host & "3.png|", form.TextBox1.Text)
      Assert.True(form.btnSaveTo.Enabled)
   End Sub

   <Fact>
   Public Sub FindImagesForAnUnknownNameShowsTheErrorAndLeavesSaveToDisabled()
      form.txtAccountName.Text = name
      Dim said As List(Of String) = Click(form.btnExtractImages)
      Assert.StartsWith("There was an error trying to get that profile.", Assert.Single(said))
      Assert.False(form.btnSaveTo.Enabled)
   End Sub

   <Fact>
   Public Sub SaveToShowsTheChosenFolderAndEnablesRunOnlyWhenOneIsChosen()
      Find(1)
      ' Cancelling the folder dialog must leave Run disabled.
      Click(form.btnSaveTo, "Cancel")
      Assert.False(form.btnRun.Enabled)
      Assert.Equal(SaveTo(), form.TextBox2.Text)
      Assert.True(form.btnRun.Enabled)
   End Sub

   <Fact>
   Public Sub RunDownloadsEveryFoundImageIntoAFolderNamedAfterTheBlog()
      Find(5)
      ' Run saves into a subfolder named after the blog inside the chosen folder.
      Dim saved As String = IO.Path.Combine(SaveTo(), name)
      Assert.Equal({"All Images Downloaded"}, Click(form.btnRun))
      For i As Integer = 1 To 5
         Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(Blogs, name, i & ".png")), IO.File.ReadAllBytes(IO.Path.Combine(saved, i & ".png")))
      Next
      Assert.Equal(5, form.proDownloads.Value)
      Assert.Equal(5, form.proDownloads.Maximum)
      Assert.Equal("", form.TextBox1.Text)
   End Sub

   <Fact>
   Public Sub RunReportsAnImageThatHasGoneAndStillDownloadsTheRestThenRetriesIt()
      Find(3)
      Dim saved As String = IO.Path.Combine(SaveTo(), name)
      Dim gone As String = IO.Path.Combine(Blogs, name, "2.png")
      IO.File.Move(gone, gone & ".away")
      Dim said As List(Of String) = Click(form.btnRun)
      Assert.Equal(2, said.Count)
      Assert.StartsWith("Error: ", said(0))
      Assert.Equal("All Images Downloaded", said(1))
      Assert.True(IO.File.Exists(IO.Path.Combine(saved, "1.png")))
      Assert.True(IO.File.Exists(IO.Path.Combine(saved, "3.png")))
      ' Run stays enabled so the failed image can be tried again.
      Assert.True(form.btnRun.Enabled)
      IO.File.Move(gone & ".away", gone)
      Assert.Equal({"All Images Downloaded"}, Click(form.btnRun))
      Assert.True(IO.File.Exists(IO.Path.Combine(saved, "2.png")))
   End Sub
End Class
