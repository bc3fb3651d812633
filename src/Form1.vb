''' <summary>
''' Lets the user choose a script folder, remembers it in dre.txt beside the executable, lists the
''' folder's top-level .cs and .cm files, deletes a selected file, and launches an external editor
''' from a fixed path. Choosing a folder by browsing, by auto-detection, or by restoring it at load
''' always runs the same steps: store the path in cleofolder, show it through cleo(), then refill
''' the list with getfileforlistbox(). The timer tick checks once for the editor executable and sets
''' the flag that the Label2 click reads.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Holds the folder path shared by every handler. It stays Nothing until a folder is chosen or
    ''' restored.
    ''' </summary>
    Dim cleofolder As String
    Dim message_box As String
    Dim filetobedeleted As String
    ''' <summary>
    ''' Set only by Timer1_Tick. It is False until the first tick, so clicking Label2 before then
    ''' reports the editor as not detected.
    ''' </summary>
    Dim sannybuilder As Boolean
    Private Sub BroweSAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BroweSAToolStripMenuItem.Click
        Try
            Dim foldername As New FolderBrowserDialog
            foldername.ShowNewFolderButton = True
            foldername.Description = "Browse your CLEO folder!!"
            ' Cancelling returns early and leaves both the saved file and the current folder
            ' unchanged.
            If foldername.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
            ' The saved file is overwritten, not appended to, so it holds exactly one path for
            ' Form1_Load to read back.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\dre.txt", foldername.SelectedPath, False)
            cleofolder = foldername.SelectedPath
            cleo()
            getfileforlistbox()
            MsgBox("You choose path for CLEO!!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Error to browse CLEO folder!! " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\dre.txt") Then
            ' The whole file is read. Because the path is written without a trailing newline, the
            ' text is the exact path.
            Dim savedfile As String = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\dre.txt")
            If My.Computer.FileSystem.DirectoryExists(savedfile) Then
                cleofolder = savedfile
                cleo()
                getfileforlistbox()
            Else
                MsgBox("Error to load folder from saved file!! Please Browse your CLEO folder!!", MsgBoxStyle.Critical)
                ' Answering No keeps the stale file, so this prompt appears again on every start
                ' until a valid folder is saved.
                message_box = MsgBox("CLEO folder is not detected by saved file.. Do you want to delete it??", MsgBoxStyle.YesNo)
                If message_box = vbYes Then
                    Kill(Application.StartupPath & "\dre.txt")
                End If
            End If
        End If
    End Sub
    Private Sub cleo()
        Label1.Text = "CLEO Folder = " & cleofolder
    End Sub
    Private Sub getfileforlistbox()
        ' The list is cleared first so that repeated refreshes after a browse or a delete do not
        ' duplicate entries.
        ListBox1.Items.Clear()
        Dim filevariable As String
        ' Both wildcard patterns are searched in the top level only. Full paths are added, and
        ' RemoveCLEOToolStripMenuItem_Click later deletes by that same path.
        For Each filevariable In My.Computer.FileSystem.GetFiles _
        (cleofolder, FileIO.SearchOption.SearchTopLevelOnly, "*.cs", "*.cm")
            ListBox1.Items.Add(filevariable)
        Next
        ' An empty result colours the label red, and any match colours it blue. Either way, every
        ' refresh shows a message box.
        If ListBox1.Items.Count() < 1 Then
            MsgBox("No CLEO cs or cm found at " & cleofolder & "", MsgBoxStyle.Critical)
            Me.Label1.ForeColor = Color.Red

        ElseIf ListBox1.Items.Count() > 0 Then
            MsgBox("CLEO detected!!", MsgBoxStyle.Information)
            Me.Label1.ForeColor = Color.Blue
        End If
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        message_box = MsgBox("Do you want to exit?", MsgBoxStyle.YesNo, "Exit ?")
        If message_box = vbYes Then
            End
        End If
    End Sub
    Private Sub RemoveCLEOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveCLEOToolStripMenuItem.Click
        ' With no selection, the FileExists check below fails and the "no file detected" message
        ' is shown instead.
        filetobedeleted = CStr(ListBox1.SelectedItem)

        message_box = MsgBox("Are you sure you want to delete " & filetobedeleted & "", MsgBoxStyle.YesNo)
        If message_box = vbYes Then
            If My.Computer.FileSystem.FileExists(filetobedeleted) Then
                Kill(filetobedeleted)
                ' The list is refreshed before the result is checked, so the deleted entry
                ' disappears even when a failure is reported.
                getfileforlistbox()
                If Not My.Computer.FileSystem.FileExists(filetobedeleted) Then
                    MsgBox("Delete Succesful!!", MsgBoxStyle.Information)
                Else
                    MsgBox("Delete Failed!!", MsgBoxStyle.Critical)
                End If
            Else
                MsgBox("Wrong!! No file detected!! You must choose the file from the list or the file not available!!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The candidate path is built under the Program Files special directory. If it exists, it
        ' is saved and applied exactly as a browsed folder would be.
        Dim cleofoldersearch As String = (My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Rockstar Games\GTA San Andreas\CLEO")
        If My.Computer.FileSystem.DirectoryExists(cleofoldersearch) Then
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\dre.txt", cleofoldersearch, False)
            cleofolder = cleofoldersearch
            cleo()
            getfileforlistbox()
            MsgBox("CLEO folder found!!", MsgBoxStyle.Information)
        Else
            MsgBox("Can't found your CLEO folder... Please Browse manually!!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' This uses a fixed absolute path, not the saved folder and not the flag set by the timer.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Sanny Builder 3\sanny.exe") Then
            System.Diagnostics.Process.Start("C:\Program Files\Sanny Builder 3\sanny.exe")
        Else
            MsgBox("Sanny Builder not found !!", MsgBoxStyle.Critical)
        End If

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If My.Computer.FileSystem.FileExists("C:\Program Files\Sanny Builder 3\sanny.exe") Then
            ' The timer is disabled in both branches, so the check runs once each time the timer
            ' is enabled.
            Timer1.Enabled = False
            Label2.ForeColor = Color.Blue
            MsgBox("Sanny Builder Found!!", MsgBoxStyle.Information)
            ToolStripMenuItem2.Enabled = True
            sannybuilder = True
        Else
            Timer1.Enabled = False
            Label2.ForeColor = Color.Red
            MsgBox("Sanny Builder Not Found!!", MsgBoxStyle.Information)
            ToolStripMenuItem2.Enabled = False
            sannybuilder = False
        End If
    End Sub


    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' This relies on the flag from the last tick rather than checking the file again.
        If sannybuilder = True Then
            System.Diagnostics.Process.Start("C:\Program Files\Sanny Builder 3\sanny.exe")
        Else
            MsgBox("Sanny Builder not Detected!!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Before any folder is set or restored, this shows an empty message.
        MsgBox(cleofolder, MsgBoxStyle.Information, "CLEO Folder")
    End Sub
End Class
