Imports System.Reflection

''' <summary>Opens the adjust program's window in a data root of its own and works it as a user does.</summary>
Friend Module Ui
    ''' <summary>Runs body with FZ_DATA_ROOT pointing to a new empty folder, on the scene group job.</summary>
    Sub InNewDataRoot(ByVal job As Integer, ByVal body As Action(Of String))
        Dim oldRoot As String = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
        Dim root As String = Path.Combine(Path.GetTempPath(), "adj" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(root)
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
        Try
            FZ_PanDAForm.FZ_PanDAForm.ChangeSceneGroup(job)
            body(root)
        Finally
            FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
            Environment.SetEnvironmentVariable("FZ_DATA_ROOT", oldRoot)
            Directory.Delete(root, True)
        End Try
    End Sub

    ''' <summary>The adjust window, shown (its wizard opened on the first step).</summary>
    Function OpenAdjust() As Form
        Dim form As New FHV7AI_AdjustMode.MainForm()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Goes to step n of the wizard through its step buttons.</summary>
    Sub GoToStep(ByVal form As Form, ByVal n As Integer)
        Click(FindAll(Of FHV7AI_Common.NButton)(FindAll(Of FHV7AI_Common.Navigator)(form)(0))(n))
        Application.DoEvents()
    End Sub

    Sub Click(ByVal ctrl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {EventArgs.Empty})
    End Sub

    Function FindAll(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(CType(child, T))
            found.AddRange(FindAll(Of T)(child))
        Next
        Return found
    End Function

    ''' <summary>A small image file (the stand-in keeps images as they are).</summary>
    Sub WriteImage(ByVal file As String, ByVal shade As Integer)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using bmp As New Drawing.Bitmap(16, 16)
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                g.Clear(Drawing.Color.FromArgb(shade, shade, shade))
            End Using
            bmp.Save(file, Drawing.Imaging.ImageFormat.Bmp)
        End Using
    End Sub
End Module
