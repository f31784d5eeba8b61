Imports FZ_CustomControl
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDASupport

''' <summary>
''' The main window's commands that store, load and reset the controller's settings, each chosen
''' from its menu and answered as a user would, on a controller of its own.
''' </summary>
Public Class FileMenuTests

    <Fact>
    Public Sub SaveDataStoresTheSystemDataAndTheSceneGroup()
        ' Each test gets a fresh temporary data root from WithNewController, so the files asserted
        ' below under root start absent and no test sees another test's settings.
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' Setting 7 before saving means that finding sceneWaitTime=7 in the stored
                        ' file shows the save wrote the current settings.
                        SetSystemData("Measure", "sceneWaitTime", "7")
                        FZ_PanDAForm.FZ_PanDAForm.SetSceneTitle(0, "Saved scene")
                        ' Saving shows one message, which is answered OK; Command then fails if
                        ' any other dialog appeared or the OK step went unused, so the number of
                        ' dialogs is part of what is tested.
                        Command(main, "SaveDataToolStripMenuItem", New DialogSteps().Add(Of MessageDialog)(Answer(DialogResult.OK)))
                        ' Both files land in the path1 folder of the data root, and the title set
                        ' on scene 0 shows up in SceneModel.ini as title=Saved scene.
                        Assert.Contains("sceneWaitTime=7", File.ReadAllText(root & "path1/SystemData.ini"))
                        Assert.Contains("title=Saved scene", File.ReadAllText(root & "path1/SceneModel.ini"))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub FileSaveAndFileLoadCarrySettingsThroughFiles()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' the system data through a system file (.ini), a scene title through a scene file (.scn)
                        SetSystemData("Measure", "sceneWaitTime", "7")
                        FZ_PanDAForm.FZ_PanDAForm.SetSceneTitle(0, "Filed scene")
                        ' The same save dialog writes either kind: the checked radio button
                        ' decides whether the system data or the scene goes into the file, and the
                        ' extension follows it, saved.ini for rdoSystem and saved.scn for
                        ' rdoScene.
                        For Each kind As String In {"rdoSystem", "rdoScene"}
                            Dim file As String = root & If(kind = "rdoSystem", "saved.ini", "saved.scn")
                            Command(main, "FileSaveToolStripMenuItem", New DialogSteps().Add(Of FileSaveForm)(
                                Sub(f)
                                    Find(Of RadioButton)(f, kind).Checked = True
                                    ' Setting FileName on the custom file dialog stands in for
                                    ' choosing a path, and btnOK is pressed in the same step, so
                                    ' the save dialog is closed before Command checks the steps.
                                    Find(Of FZ_CustomControl.FileDialog)(f, "dlgSettingFile").FileName = file
                                    Press(Find(Of Control)(f, "btnOK"))
                                End Sub))
                            Assert.True(IO.File.Exists(file), file)
                        Next
                        ' Both values are changed after saving, so the final asserts can only pass
                        ' if loading brought back 7 and Filed scene from the files.
                        SetSystemData("Measure", "sceneWaitTime", "9")
                        FZ_PanDAForm.FZ_PanDAForm.SetSceneTitle(0, "Changed")
                        For Each file As String In {"saved.ini", "saved.scn"}
                            Dim steps As DialogSteps = New DialogSteps().Add(Of FileLoadForm)(
                                Sub(f)
                                    Find(Of FZ_CustomControl.FileDialog)(f, "dlgFileDialog").FileName = root & file
                                    Press(Find(Of Control)(f, "btnOK"))
                                End Sub)
                            ' Only loading the system file is followed by a message; adding it for
                            ' the scene file would leave a step unused, and leaving it out for the
                            ' ini file would have the message cancelled after about five seconds
                            ' and listed as unexpected, and either way Command's assert fails.
                            If file.EndsWith(".ini") Then steps.Add(Of MessageDialog)(Answer(DialogResult.OK))
                            Command(main, "FileLoadToolStripMenuItem", steps)
                        Next
                        Assert.Equal("7", SystemData("Measure", "sceneWaitTime"))
                        Assert.Equal("Filed scene", FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(0))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub FileLoadsBrowserOffersTheFileThatFileSaveWroteToDriveE()
        WithNewController(
            Sub(root)
                ' The folder named E: inside the root is where the assert below expects FileSave
                ' to write FZSysSet.ini when no file name is chosen.
                Directory.CreateDirectory(root & "E:")
                WithMainWindow(
                    Sub(main)
                        SetSystemData("Measure", "sceneWaitTime", "7")
                        Command(main, "FileSaveToolStripMenuItem", New DialogSteps().Add(Of FileSaveForm)(
                            Sub(f)
                                Find(Of RadioButton)(f, "rdoSystem").Checked = True
                                Press(Find(Of Control)(f, "btnOK"))
                            End Sub))
                        Assert.True(File.Exists(root & "E:/FZSysSet.ini"))
                        SetSystemData("Measure", "sceneWaitTime", "9")
                        Command(main, "FileLoadToolStripMenuItem", New DialogSteps().Add(Of FileLoadForm)(
                            Sub(f) Press(Find(Of FZ_CustomControl.FileDialog)(f, "dlgFileDialog").Controls.OfType(Of ImageButton)().First())).Add(Of FileExplorer)(
                            Sub(d)
                                ' First throws when FZSysSet.ini is not listed; DialogSteps
                                ' catches that, records it as unexpected and cancels the explorer,
                                ' so the test fails at Command instead of hanging.
                                Find(Of ListView)(d, "listFile").Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "FZSysSet.ini").Selected = True
                                Press(Find(Of Control)(d, "btnOK"))
                            End Sub).Add(Of FileLoadForm)(Sub(f) Press(Find(Of Control)(f, "btnOK"))).Add(Of MessageDialog)(Answer(DialogResult.OK)))
                        Assert.Equal("7", SystemData("Measure", "sceneWaitTime"))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub InitializeClearsEvenTheSavedSettingsAndRestartKeepsThem()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        SetSystemData("Measure", "sceneWaitTime", "7")
                        ' The 7 is saved directly, without a dialog, and the call is expected to
                        ' return 0; the 9 set next exists only in memory.
                        Assert.Equal(0, FZ_PanDAForm.FZ_PanDAForm.SaveSystemData())
                        SetSystemData("Measure", "sceneWaitTime", "9")
                        ' After the restart the saved 7 is read back, not the unsaved 9, so
                        ' restarting reloads the saved settings.
                        Command(main, "RebootToolStripMenuItem", New DialogSteps().Add(Of RestartForm)(Sub(f) Press(Find(Of Control)(f, "btnOK"))))
                        Assert.Equal("7", SystemData("Measure", "sceneWaitTime"))
                        ' Initializing takes two answers: the form's execute button, then a Yes on
                        ' the confirmation that follows it.
                        Command(main, "InitSystemToolStripMenuItem", New DialogSteps() _
                                .Add(Of InitializeForm)(Sub(f) Press(Find(Of Control)(f, "btnExecute"))) _
                                .Add(Of MessageDialog)(Answer(DialogResult.Yes)))
                        ' The key reads empty afterwards and SystemData.ini is gone, so
                        ' initializing discards the saved file as well as the values in memory.
                        Assert.Equal("", SystemData("Measure", "sceneWaitTime"))
                        Assert.False(File.Exists(root & "path1/SystemData.ini"))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksWhetherToSaveFirst()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' Answering Cancel to the exit question must leave the window open.
                        Command(main, "AplCloseToolStripMenuItem", New DialogSteps().Add(Of MessageDialog)(Answer(DialogResult.Cancel)))
                        Assert.True(main.Visible)
                        SetSystemData("Measure", "sceneWaitTime", "7")
                        ' With a change pending, Yes closes the window and writes the 7 into
                        ' SystemData.ini before it goes.
                        Command(main, "AplCloseToolStripMenuItem", New DialogSteps().Add(Of MessageDialog)(Answer(DialogResult.Yes)))
                        ' Either a disposed or a hidden window counts as closed; WithMainWindow's
                        ' cleanup skips Close when the window is already disposed.
                        Assert.True(main.IsDisposed OrElse Not main.Visible)
                        Assert.Contains("sceneWaitTime=7", File.ReadAllText(root & "path1/SystemData.ini"))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub DroppingASceneFileOnTheWindowLoadsIt()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        FZ_PanDAForm.FZ_PanDAForm.SetSceneTitle(0, "Dropped scene")
                        Assert.Equal(0, FZ_PanDAForm.FZ_PanDAForm.SaveScene(0, root & "dropped.scn"))
                        FZ_PanDAForm.FZ_PanDAForm.SetSceneTitle(0, "Changed")
                        ' The drag carries one file path, no key state, the point 10,10, Copy as
                        ' the only allowed effect and None as the starting effect.
                        Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {root & "dropped.scn"}), 0, 10, 10, DragDropEffects.Copy, DragDropEffects.None)
                        ' The window's protected drag handlers are invoked by reflection in the
                        ' order a real drop raises them; both get the same arguments object, so an
                        ' Effect set on entering can still be checked after the drop.
                        For Each handler As String In {"OnDragEnter", "OnDragDrop"}
                            GetType(Control).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(main, {drop})
                        Next
                        ' Reflection reaches the handlers even when drops are turned off, so
                        ' AllowDrop is checked on its own.
                        Assert.True(main.AllowDrop)
                        Assert.Equal(DragDropEffects.Copy, drop.Effect)
                        Assert.Equal("Dropped scene", FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(0))
                    End Sub)
            End Sub)
    End Sub

End Class
