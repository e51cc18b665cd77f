''' <summary>
''' Downloads an account's Tumblr photos in three steps, and the buttons start disabled so the steps
''' happen in order. Typing a name enables the fetch, the fetch fills TextBox1 with photo URLs
''' joined by "|", and choosing a folder enables the run. The run downloads each URL into a
''' subfolder named after the account. TextBox1 carries the list from the fetch to the run, and
''' after a run it holds only the failed URLs so another run can retry them.
''' </summary>
Public Class Form1
   Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

      btnExtractImages.Enabled = False
      btnSaveTo.Enabled = False
      btnRun.Enabled = False

   End Sub

   Private Sub txtAccountName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccountName.TextChanged

      If txtAccountName.Text = "" Then
         btnExtractImages.Enabled = False
      Else
         btnExtractImages.Enabled = True
      End If

   End Sub

   Private Sub btnExtractImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtractImages.Click

      Try

         proDownloads.Value = 0
         TextBox1.Text = ""

         ' Asks the read API for the first five photo posts; a failure to load or parse the
         ' response falls to the catch below.
         Dim xmlDocument As XDocument = _
            XDocument.Load("http://" & txtAccountName.Text & ".tumblr.com/api/read?start=0&num=5&type=photo")

         For Each element As XElement In xmlDocument.Root.Descendants("post")
            ' Each URL gets a trailing "|", so two photos give "a|b|" and splitting yields three
            ' entries, the last one empty.
            TextBox1.Text += element.Element("photo-url").Value & "|"
         Next

         If TextBox1.Text = "" Then
            btnSaveTo.Enabled = False
         Else
            MsgBox("Images Found And Ready To Download")
            btnSaveTo.Enabled = True
         End If

      Catch ex As Exception
         MsgBox("There was an error trying to get that profile." & vbNewLine & _
                vbNewLine & "Please make sure you've spelt it correctly.")
      End Try

   End Sub

   Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click

      btnRun.Enabled = False
      proDownloads.Value = 0

      Dim arrSelections As String() = TextBox1.Text.Split("|"c)
      ' Subtracts one for the trailing empty entry, so "a|b|" gives 2 and the bar fills only when
      ' every real download succeeds.
      proDownloads.Maximum = arrSelections.Length - 1

      Try
         My.Computer.FileSystem.CreateDirectory(TextBox2.Text & "\" & txtAccountName.Text)
      Catch ex As Exception
         MsgBox("Error Creating Personal Folder")
         btnRun.Enabled = True
         Exit Sub
      End Try

      Dim strFailed As String = ""
      For Each file As String In arrSelections

         Try

            ' The empty entry after the final "|" marks the end of the list, so this branch
            ' reports completion and keeps only the images that failed, for a retry.
            If file = "" Then
               MsgBox("All Images Downloaded")
               TextBox1.Text = strFailed
            Else

               ' The saved file takes the last path segment of the URL as its name.
               Dim strFileName As String = IO.Path.GetFileName(file)
               My.Computer.Network.DownloadFile(file, TextBox2.Text & "\" & txtAccountName.Text & "\" & strFileName)
               proDownloads.Value = proDownloads.Value + 1

            End If

         Catch ex As Exception
            MsgBox("Error: " & ex.Message)
            ' Failed URLs keep the "|" format, so they become the next run's list once the empty
            ' entry is reached.
            strFailed += file & "|"
            btnRun.Enabled = True
         End Try

      Next

   End Sub

   Private Sub btnSaveTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTo.Click

      With fbdSaveTo
         .Description = "Select a folder to save the Tumblr images in."
         .RootFolder = Environment.SpecialFolder.MyComputer
         .ShowNewFolderButton = True
         .ShowDialog()
         TextBox2.Text = fbdSaveTo.SelectedPath
      End With

      ' An empty path keeps the run step disabled.
      If TextBox2.Text = "" Then
         btnRun.Enabled = False
      Else
         btnRun.Enabled = True
      End If

   End Sub

   Private Sub lnkWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
      Process.Start("http://imagesaver.example/")
   End Sub

End Class
