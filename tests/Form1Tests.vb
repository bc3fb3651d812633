''' <summary>
''' Tests Form1 by running it on its own STA thread, where one timer answers every other open form
''' by clicking a named button. A second timer waits until Form1's Timer1 is off and no dialog is
''' open, then runs the test's action and closes the form. The constructor makes a random temporary
''' folder holding two scripts and a text file, and Dispose removes it along with dre.txt. The
''' dialogs and dialogTexts fields gather what was seen across every RunForm call in one instance.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Holds the saved folder path. Tests write it, read it, delete it, or put a directory in its
    ''' place.
    ''' </summary>
    Private ReadOnly dre As String = Path.Combine(Application.StartupPath, "dre.txt")
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly scriptA As String = Path.Combine(folder, "a.cs")
    ''' <summary>
    ''' Form1's list is expected to show only these two of the three files, never c.txt.
    ''' </summary>
    Private ReadOnly scriptB As String = Path.Combine(folder, "b.cm")
    Private ReadOnly dialogTexts As New List(Of String)
    ''' <summary>
    ''' A set, so a dialog that is still open over several ticks is counted once. The count check in
    ''' the browse test relies on this.
    ''' </summary>
    Private ReadOnly dialogs As New HashSet(Of Form)

    Public Sub New()
        Directory.CreateDirectory(folder)
        For Each name In {scriptA, scriptB, Path.Combine(folder, "c.txt")}
            File.WriteAllText(name, "")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
        File.Delete(dre)
    End Sub

    ' Runs Form1 on an STA thread as the program does. Every other open form is answered with
    ' the button named answer, else OK; once Timer1's check is done, act runs and Form1 closes.
    Private Sub RunForm(answer As String, act As Action(Of Form1), Optional choose As String = Nothing)
        ' Set on the form's thread and read only after Join, so it carries an assertion failure
        ' back to the test's thread.
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(
            Sub()
                Dim form As New Form1
                Dim clicker As New Timer With {.Interval = 100}
                Dim driver As New Timer With {.Interval = 100}
                AddHandler clicker.Tick,
                    Sub()
                        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                            dialogs.Add(dialog)
                            Dim controls = dialog.Controls.Cast(Of Control)()
                            dialogTexts.AddRange(controls.Select(Function(c) c.Text))
                            Dim tree = controls.OfType(Of TreeView)().FirstOrDefault()
                            ' When a folder is given, selects its node so that OK confirms that
                            ' folder in the folder dialog.
                            If choose IsNot Nothing AndAlso tree IsNot Nothing Then tree.SelectedNode = FindNode(tree, choose)
                            Dim buttons = controls.OfType(Of Button)()
                            ' Ignores the & mnemonic marker, so "&Yes" matches "Yes". If no button
                            ' matches, it falls back to OK, and First throws when neither button
                            ' exists.
                            Dim button = If(buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer),
                                            buttons.First(Function(b) b.Text.Replace("&", "") = "OK"))
                            ' Posted as a message: under Mono a tick runs while the dialog waits for one, and
                            ' the dialog's wait ends only after a message, not after a tick.
                            dialog.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
                        Next
                    End Sub
                AddHandler driver.Tick,
                    Sub()
                        ' Returns on every tick until Form1's own check is finished and only Form1
                        ' is open.
                        If form.Timer1.Enabled OrElse Application.OpenForms.Count > 1 Then Return
                        ' Stopped before act runs, because the modal dialogs that act opens keep
                        ' pumping messages and would otherwise let this tick fire again.
                        driver.Stop()
                        Try
                            act(form)
                        Catch ex As Exception
                            failure = ex
                        End Try
                        ' Closing the main form ends Application.Run, so the thread finishes and
                        ' Join returns.
                        form.Close()
                    End Sub
                clicker.Start()
                driver.Start()
                Application.Run(form)
                clicker.Dispose()
                driver.Dispose()
            End Sub)
        ' Dialogs such as the folder browser need STA, and the apartment must be set before Start.
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        thread.Join()
        ' Rethrows on the test's thread so that the test framework reports the failure.
        If failure IsNot Nothing Then Throw failure
    End Sub

    ' Opens the folder dialog's tree down to target: Desktop > My Computer > / > each folder.
    Private Shared Function FindNode(tree As TreeView, target As String) As TreeNode
        Dim tags As New List(Of String) From {"MyComputer://", "/"}
        For Each part In target.Split("/"c).Where(Function(p) p <> "")
            tags.Add(tags.Last().TrimEnd("/"c) & "/" & part)
        Next
        Dim node = tree.Nodes(0)
        For Each tag In tags
            ' Each level is expanded before its children are searched by Tag, and First throws if
            ' no child carries the tag.
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = tag)
        Next
        Return node
    End Function

    <Fact>
    Public Sub LoadRestoresTheSavedFolderOrOffersToDeleteIt()
        File.WriteAllText(dre, folder)
        RunForm("OK", Sub(form)
                          Assert.Equal({scriptA, scriptB}, form.ListBox1.Items.Cast(Of String)().OrderBy(Function(s) s))
                          Assert.Equal("CLEO Folder = " & folder, form.Label1.Text)
                      End Sub)
        ' A folder that does not exist, so Form1 offers to delete dre.txt, and answering Yes
        ' removes it.
        File.WriteAllText(dre, folder & "-gone")
        RunForm("Yes", Sub(form) Assert.False(File.Exists(dre)))
    End Sub

    <Fact>
    Public Sub BrowseSavesTheChosenFolderAndCancelKeepsIt()
        RunForm("OK", Sub(form)
                          form.BroweSAToolStripMenuItem.PerformClick()
                          Assert.Equal(folder, File.ReadAllText(dre))
                          Assert.Equal(2, form.ListBox1.Items.Count)
                      End Sub, folder)
        ' Cancel in the folder dialog must leave the folder saved by the run above unchanged.
        RunForm("Cancel", Sub(form) form.BroweSAToolStripMenuItem.PerformClick())
        Assert.Equal(folder, File.ReadAllText(dre))
        ' A dre.txt that can't be written: after the folder dialog a message must tell of it.
        File.Delete(dre)
        ' A directory by that name makes writing dre.txt fail.
        Directory.CreateDirectory(dre)
        Try
            RunForm("OK", Sub(form)
                              Dim shown = dialogs.Count
                              form.BroweSAToolStripMenuItem.PerformClick()
                              ' Two new forms appear: the folder dialog and the message about the
                              ' failed write.
                              Assert.Equal(shown + 2, dialogs.Count)
                          End Sub, folder)
        Finally
            Directory.Delete(dre)
        End Try
    End Sub

    <Fact>
    Public Sub AutoBrowseTakesTheDefaultCleoFolderOnlyWhenItExists()
        Dim cleo = FileIO.SpecialDirectories.ProgramFiles & "\Rockstar Games\GTA San Andreas\CLEO"
        Dim parts = cleo.Replace("\", "/").Split("/"c)
        ' Finds the first missing path among …\Rockstar Games, …\GTA San Andreas and …\CLEO, so
        ' the cleanup deletes only what this test creates. Take(n + 1) joins the first n + 1
        ' parts.
        Dim made = Enumerable.Range(parts.Length - 3, 3).Select(Function(n) String.Join("/", parts.Take(n + 1))).First(Function(d) Not Directory.Exists(d))
        File.WriteAllText(dre, folder)
        ' The default folder is missing here, so the saved folder must stay the same.
        RunForm("OK", Sub(form) form.ToolStripMenuItem1.PerformClick())
        Assert.Equal(folder, File.ReadAllText(dre))
        ' Forward slashes make real nested folders for the file calls here, yet dre.txt is still
        ' expected to hold the backslash form.
        Directory.CreateDirectory(cleo.Replace("\", "/"))
        File.WriteAllText(cleo.Replace("\", "/") & "/d.cs", "")
        Try
            RunForm("OK", Sub(form)
                              form.ToolStripMenuItem1.PerformClick()
                              Assert.Equal(cleo, File.ReadAllText(dre))
                              Assert.Equal("d.cs", Path.GetFileName(form.ListBox1.Items.Cast(Of String)().Single()))
                          End Sub)
        Finally
            Directory.Delete(made, True)
        End Try
    End Sub

    <Fact>
    Public Sub RemoveDeletesOnlyTheSelectedScript()
        File.WriteAllText(dre, folder)
        ' With nothing selected, the first click must delete neither script, and Yes answers any
        ' question it asks.
        RunForm("Yes", Sub(form)
                           form.RemoveCLEOToolStripMenuItem.PerformClick()
                           Assert.True(File.Exists(scriptA) AndAlso File.Exists(scriptB))
                           form.ListBox1.SelectedItem = scriptA
                           form.RemoveCLEOToolStripMenuItem.PerformClick()
                           Assert.False(File.Exists(scriptA))
                           Assert.True(File.Exists(scriptB))
                           Assert.Equal({scriptB}, form.ListBox1.Items.Cast(Of String)())
                       End Sub)
    End Sub

    <Fact>
    Public Sub TimerEnablesCreateScriptOnlyWhenSannyBuilderIsThere()
        Dim sanny = "C:\Program Files\Sanny Builder 3\sanny.exe"
        RunForm("OK", Sub(form)
                          Assert.False(form.ToolStripMenuItem2.Enabled)
                          Assert.Equal(Color.Red, form.Label2.ForeColor)
                      End Sub)
        ' Under MONO_IOMAP the program sees a file of this literal name in the working directory,
        ' a name that .NET's own file calls would map to folders: touch makes it.
        Process.Start(New ProcessStartInfo("touch", """" & sanny & """") With {.UseShellExecute = False}).WaitForExit()
        Try
            RunForm("OK", Sub(form)
                              Assert.True(form.ToolStripMenuItem2.Enabled)
                              Assert.Equal(Color.Blue, form.Label2.ForeColor)
                          End Sub)
        Finally
            File.Delete(sanny)
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameAndOkClosesIt()
        RunForm("OK", Sub(form)
                          form.AboutToolStripMenuItem.PerformClick()
                          Assert.Contains("CLEO Remover", dialogTexts)
                          ' PerformClick returns only after the modal About box closes, so only
                          ' Form1 is left open.
                          Assert.Equal(1, Application.OpenForms.Count)
                      End Sub)
    End Sub
End Class
