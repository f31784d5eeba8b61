' Maintains the set of custom dialogs held in Me.Serializer and keeps the form's controls in step
' with it. It renders a scaled preview of a dialog, adds dialogs (blank by kind, from the gallery,
' or from a single XML file), renames them and writes each property edit back. Each dialog lives
' in an element "Dialog_<ID>", and "DialogSetting.DialogList" holds entries Dialog0..DialogN-1
' plus DialogCount. listDialog keeps IDs in column 0 and titles in column 1, and cmbSelectedDialog
' mirrors the IDs. Handlers act only while slctFlg is True; after a change they save to a temp
' file in tempFolder and set flagDataChanged.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports PanDA
Imports AppFrameLib
Imports FZ_FormBase
Imports FZ_Prob

Partial Public Class CustomListForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Height of the caption band drawn across the top of the preview; parts are drawn shifted down
    ''' by the same amount so they sit below it.
    ''' </summary>
    Private Const TITLE_HEIGHT As Integer = 30

    ''' <summary>
    ''' Builds the preview in steps: release the old image, save a copy of the settings to a temp
    ''' file, build a CustomForm from it, paint the selected tab's parts onto a bitmap, and hand
    ''' that bitmap to picPreview.
    ''' </summary>
    Private Sub DisplayDialog(ByVal dialogID As String)

        ' When the size check fails the method returns at once, leaving the current preview
        ' untouched.
        If IsValidDataSize() = False Then
            Exit Sub
        End If

        ' tempBMP is the bitmap currently shown; it is disposed here because the bitmap built
        ' below replaces it.
        If tempBMP IsNot Nothing Then
            tempBMP.Dispose()
        End If
        ' A failure while releasing the panel image is ignored so that the new preview can still
        ' be built.
        Try
            If picPreview.PanelImage IsNot Nothing Then
                picPreview.PanelImage.Dispose()
            End If
            picPreview.PanelImage = Nothing
        Catch ex As System.Exception
        End Try
        ' Collect, wait for finalizers, then collect again, so objects released by finalizers are
        ' reclaimed before a new bitmap is allocated.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()
        Dim dialogFilePath As String = Common.GetFileFullName(dialogID)

        ' A second Serializer is opened over Me.Serializer under the CustomDialog root; its
        ' Copy_Dialog element is removed before saving, so the saved file carries no element of
        ' that name.
        Dim s As New Serializer(Me.Serializer, "CustomDialog", True)
        ' The temp file goes under the root directory's RAMDisk\temp folder, with a "$" prefix on
        ' the generated name.
        Dim tempFile As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.RootDir) & "RAMDisk\temp\$" & Common.GetTempFileName()

        If s.ElementExist("Copy_Dialog") Then
            s.DeleteElement("Copy_Dialog")
        End If

        s.Save(tempFile, True)
        dialogFilePath = tempFile

        ' The form is built from the temp file, which is deleted right after construction; from
        ' here on only the form's controls are read.
        Dim dialog As New CustomForm(dialogFilePath, dialogID, True)


        Common.DeleteFiles(tempFile)
        Dim tc As TabControl = dialog.TabControl

        ' The bitmap takes the tab control's size, and the Graphics object drawing on it is
        ' disposed only after the image has been handed over.
        Dim bmp As New Bitmap(tc.Width, tc.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim tabIndex As Integer = tc.SelectedIndex

        Using backBrush As New SolidBrush(SystemColors.Control)
            Using pen As New Pen(Color.Black, 1)
                Using browBrush As New SolidBrush(SystemColors.ActiveCaption)
                    Using btextBrush As New SolidBrush(SystemColors.ActiveCaptionText)

                        ' Order matters: background first, then the caption band, then the title
                        ' text on top of it.
                        g.FillRectangle(backBrush, 0, 0, tc.Width, tc.Height)

                        g.FillRectangle(browBrush, 0, 0, tc.Width, TITLE_HEIGHT)

                        ' The caption text comes from column 1 of the focused list item, so
                        ' listDialog.FocusedItem must not be Nothing here.
                        Dim dialogTitle As String = Me.listDialog.FocusedItem.SubItems(1).Text
                        Using titleFont As New Font("ＭＳ ゴシック", 10, FontStyle.Regular)
                            g.DrawString(dialogTitle, titleFont, btextBrush, 12, 8)
                        End Using

                        ' Only the selected tab is drawn. In WinForms, control index 0 is
                        ' frontmost, so walking from the last index to 0 paints back to front and
                        ' leaves the frontmost part on top. Each control must be a FormParts_Base
                        ' for the cast to succeed.
                        If tc.TabPages.Count > 0 Then
                            For i As Integer = tc.TabPages(tabIndex).Controls.Count - 1 To 0 Step -1
                                Dim parts As FormParts_Base = CType(CObj(tc.TabPages(tabIndex).Controls(i)), FormParts_Base)
                                parts.DrawGraphic(g, New Point(parts.Left, parts.Top + TITLE_HEIGHT))
                            Next
                        End If

                        ' Width-1 and Height-1 keep the 1-pixel borders inside the bitmap. The
                        ' second rectangle outlines the 30-pixel caption band.
                        g.DrawRectangle(pen, 0, 0, tc.Width - 1, tc.Height - 1)
                        g.DrawRectangle(pen, 0, 0, (tc.Width) - 1, 29)

                    End Using
                End Using
            End Using
        End Using

        ' Keeping the bitmap in tempBMP lets the next call dispose it before drawing a
        ' replacement.
        tempBMP = bmp

        SetPicProperty(bmp.Height, bmp.Width)
        picPreview.PanelImage = tempBMP
        picPreview.Refresh()
        g.Dispose()

        ' The dialog is disposed only after all of its parts have been painted.
        dialog.Dispose()

    End Sub

    ''' <summary>
    ''' Fits the image into a 581×427 box while keeping its aspect ratio, then centres picPreview in
    ''' that box. For 1024×768 both limits are exceeded and 768/1024 = 0.75 ≥ 427/581, so the result
    ''' is height 427 and width CInt(1024/768*427) = 569.
    ''' </summary>
    Private Sub SetPicProperty(ByVal picHeight As Integer, ByVal picWidth As Integer)

        ' An image smaller than the box in both directions is shown at its own size.
        If picHeight < (427) And picWidth < (581) Then

            picPreview.Height = picHeight
            picPreview.Width = picWidth

        ElseIf picHeight >= (427) And picWidth < (581) Then

            picPreview.Height = 427
            picPreview.Width = CInt(picWidth / picHeight * 427)

        ElseIf picHeight < (427) And picWidth >= (581) Then

            picPreview.Height = CInt(picHeight / picWidth * 581)
            picPreview.Width = 581

        ElseIf (picHeight / picWidth) >= (427 / 581) Then

            picPreview.Height = 427
            picPreview.Width = CInt(picWidth / picHeight * 427)

        ElseIf (picHeight / picWidth) < (427 / 581) Then

            picPreview.Height = CInt(picHeight / picWidth * 581)
            picPreview.Width = 581

        End If
        Dim pos As Drawing.Point
        ' The box's top-left corner is (425, 255) in unscrolled form coordinates.
        Dim posX As Integer = 580 + 0 - 155
        Dim posY As Integer = 170 + 85
        ' Slack is split evenly on both sides. For a 400×300 image, posX = CInt(90.5 + 425) = 516
        ' and posY = CInt(63.5 + 255) = 318, because CInt rounds halves to even.
        If (427) > picPreview.Height Then
            posY = CInt((427 - picPreview.Height) / 2 + posY)
        End If
        If (581) > picPreview.Width Then
            posX = CInt((581 - picPreview.Width) / 2 + posX)
        End If

        ' AutoScrollPosition is negative when the form is scrolled; adding it turns the fixed
        ' position into the current client location.
        pos = Me.AutoScrollPosition
        picPreview.Location = New Point(posX + pos.X, posY + pos.Y)

    End Sub

    ''' <summary>
    ''' Creates a blank dialog of kind dialogKindIndex and returns False for an unknown kind. With
    ''' addMode 0 it creates the element "Dialog_&lt;ID&gt;" itself; otherwise it fills the element
    ''' named by fileID.
    ''' </summary>
    Private Function DialogAddProc(ByVal addMode As Integer, ByVal fileID As String) As Boolean
        Dim value As Integer
        Dim tempNo As Integer = 0
        Dim tempStr As String = "Dialog" & tempNo.ToString()

        ' Chooses the lowest free "DialogN" name. If only Dialog1 is listed the result is Dialog0;
        ' if Dialog0 and Dialog1 are listed it is Dialog2.
        While (IsExistName(tempStr))

            tempNo += 1
            tempStr = "Dialog" & tempNo.ToString()

        End While

        ' When no temp save exists in tempFolder, Me.Serializer is replaced by a fresh
        ' CustomDialog tree before the first element is written.
        If addMode = 0 Then
            If FZ_FormBase.FZ_FormBase.IsExistFile(tempFolder & Common.GetTempFileName()) Then
            Else
                Me.Serializer = New Serializer("CustomDialog", True)
            End If
            fileID = "Dialog_" & tempStr
            Me.Serializer.SetValue(fileID, "DialogID", GetType(String), tempStr)
            Me.Serializer.SetValue(fileID, "DialogKind", GetType(Integer), Me.dialogKindIndex)
            Me.Serializer.SetValue(fileID, "DialogTitle", GetType(String), GetDefaultTitle(dialogKindIndex))
        End If
        ' Every kind starts with no target scene or unit (-1 and empty strings) and an unset
        ' location of (-1, -1).
        Me.Serializer.SetValue(fileID, "DisplayTargetSceneNo", GetType(Integer), -1)
        Me.Serializer.SetValue(fileID, "DisplayTargetUnitNo", GetType(String), "")
        Me.Serializer.SetValue(fileID, "DisplayTargetUnitIdent", GetType(String), "")
        Me.Serializer.SetValue(fileID, "DisplayTargetUnitLabel", GetType(String), "")
        Me.Serializer.SetValue(fileID, "LocationX", GetType(Integer), -1)
        Me.Serializer.SetValue(fileID, "LocationY", GetType(Integer), -1)

        ' The combo gets the bare ID, while the list entry written below uses the element name
        ' with the "Dialog_" prefix.
        Me.cmbSelectedDialog.Items.Add(tempStr)

        Dim formSize As Size
        ' Each kind seeds only its own keys. Kinds 5 and 6 add nothing extra. Any other value
        ' hides grpProperty and returns False, but the keys and the combo entry added above
        ' remain.
        Select Case Me.dialogKindIndex

            Case 0
                formSize.Width = 1024
                formSize.Height = 768
                Me.Serializer.SetValue(fileID & ".Panel1.TabControl", "Size", GetType(Size), formSize)
                Me.Serializer.SetValue(fileID & ".Panel1.TabControl.DialogNormal", "Text", GetType(String), "")
                Me.Serializer.SetValue(fileID, "MacroMode", GetType(Integer), 0)
                Me.Serializer.SetValue(fileID, "MacroFileName", GetType(String), "")
                Me.Serializer.SetValue(fileID, "FormLoadEvent", GetType(String), "")
                Me.Serializer.SetValue(fileID, "FormClosingEvent", GetType(String), "")

            Case 1

                Me.Serializer.SetValue(fileID, "SettingTargetFigureNo", GetType(String), "")

            Case 2

                Me.Serializer.SetValue(fileID, "TargetPositionXDataNo", GetType(Integer), -1)
                Me.Serializer.SetValue(fileID, "TargetPositionYDataNo", GetType(Integer), -1)

            Case 3

                Me.Serializer.SetValue(fileID, "ColorRTargetDataNo", GetType(Integer), -1)
                Me.Serializer.SetValue(fileID, "ColorGTargetDataNo", GetType(Integer), -1)
                Me.Serializer.SetValue(fileID, "ColorBTargetDataNo", GetType(Integer), -1)
                Me.Serializer.SetValue(fileID, "ScatteringRTargetDataNo", GetType(Integer), -1)
                Me.Serializer.SetValue(fileID, "ScatteringGTargetDataNo", GetType(Integer), -1)
                Me.Serializer.SetValue(fileID, "ScatteringBTargetDataNo", GetType(Integer), -1)

            Case 4

                Me.Serializer.SetValue(fileID, "BinUpperDataNo", GetType(Integer), -1)
                Me.Serializer.SetValue(fileID, "BinLowerDataNo", GetType(Integer), -1)
                Me.Serializer.SetValue(fileID, "BinReverseDataNo", GetType(Integer), -1)

            Case 5

            Case 6
            Case Else
                Me.grpProperty.Visible = False
                Return False
        End Select

        ' Appends the element name at position DialogCount and then increments it. With
        ' DialogCount 2, the entry Dialog2 = "Dialog_DialogN" is written and DialogCount becomes
        ' 3. value is preset to 0 before the read.
        value = 0
        Me.Serializer.GetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), value)

        Me.Serializer.SetValue("DialogSetting.DialogList", "Dialog" & value.ToString, GetType(String), "Dialog_" & tempStr)

        value += 1

        Me.Serializer.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), value)

        Return True

    End Function

    ''' <summary>
    ''' Adds a dialog by importing the "Dialog_ExportedDialog" element of a gallery file under a new
    ''' or given ID, and marks it with DialogMode 1 plus the gallery name. It returns False and
    ''' changes nothing if the file is missing or fails to load.
    ''' </summary>
    Public Function AddDialogGalleryProc(ByVal galleryName As String,
                                         ByVal addMode As Integer,
                                         ByVal fileID As String) As Boolean
        Dim value As Integer
        Dim tempNo As Integer = 0
        Dim dialogID As String = "Dialog" & tempNo.ToString()

        ' With addMode 0 the lowest free "DialogN" is chosen; otherwise the ID is read from the
        ' element named by fileID.
        If addMode = 0 Then
            While (IsExistName(dialogID))

                tempNo += 1
                dialogID = "Dialog" & tempNo.ToString()

            End While
        Else
            Me.Serializer.GetValue(fileID, "DialogID", GetType(String), dialogID)
        End If
        Dim galleryFolder As String

        ' A bare name is looked up in the application's DialogGallery folder. A name containing a
        ' backslash is combined with the install directory; a rooted name is returned unchanged by
        ' Path.Combine.
        If galleryName.IndexOf("\") = -1 Then

            galleryFolder = Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.AppDir), "DialogGallery")

        Else

            galleryFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.InstallDir)

        End If

        If FZ_FormBase.FZ_FormBase.IsExistFile(Path.Combine(galleryFolder, galleryName)) = False Then
            Return False
        End If

        ' errFlag on the loaded Serializer is checked before any element is imported, so a failed
        ' load leaves Me.Serializer untouched.
        Dim s As New Serializer(Path.Combine(galleryFolder, galleryName), "CustomDialog", True)
        If s.errFlag Then
            Return False
        End If

        ' The imported element is stored under "Dialog_" & dialogID, and its ID, mode and source
        ' file are then overwritten so that it matches its new name.
        Me.Serializer.ImportElements(s, "Dialog_ExportedDialog", Me.Serializer, "Dialog_" & dialogID)

        Me.Serializer.SetValue("Dialog_" & dialogID, "DialogID", GetType(String), dialogID)
        Me.Serializer.SetValue("Dialog_" & dialogID, "DialogMode", GetType(Integer), 1)
        Me.Serializer.SetValue("Dialog_" & dialogID, "DialogFileName", GetType(String), galleryName)

        Me.cmbSelectedDialog.Items.Add(dialogID)

        ' Registration follows the same pattern as in DialogAddProc: append at index DialogCount,
        ' then increment the count.
        value = 0
        Me.Serializer.GetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), value)

        Me.Serializer.SetValue("DialogSetting.DialogList", "Dialog" & value.ToString, GetType(String), "Dialog_" & dialogID)

        value += 1

        Me.Serializer.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), value)

        Return True

    End Function
    ''' <summary>
    ''' Same flow as AddDialogGalleryProc but for an arbitrary file path. The dialog is marked with
    ''' DialogMode 0 and DialogFileName "-" instead of a gallery name.
    ''' </summary>
    Public Function AddSingleXmlDialogProc(ByVal dialogFilePath As String,
                                           ByVal addMode As Integer,
                                           ByVal fileID As String) As Boolean
        Dim value As Integer
        Dim tempNo As Integer = 0
        Dim dialogID As String = "Dialog" & tempNo.ToString()

        If addMode = 0 Then
            While (IsExistName(dialogID))

                tempNo += 1
                dialogID = "Dialog" & tempNo.ToString()

            End While
        Else
            Me.Serializer.GetValue(fileID, "DialogID", GetType(String), dialogID)
        End If

        ' Existence and load checks both run before anything is written, so a bad path returns
        ' False with no side effects.
        If FZ_FormBase.FZ_FormBase.IsExistFile(dialogFilePath) = False Then
            Return False
        End If

        Dim s As New Serializer(dialogFilePath, "CustomDialog", True)
        If s.errFlag Then
            Return False
        End If

        Me.Serializer.ImportElements(s, "Dialog_ExportedDialog", Me.Serializer, "Dialog_" & dialogID)

        Me.Serializer.SetValue("Dialog_" & dialogID, "DialogID", GetType(String), dialogID)
        Me.Serializer.SetValue("Dialog_" & dialogID, "DialogMode", GetType(Integer), 0)
        Me.Serializer.SetValue("Dialog_" & dialogID, "DialogFileName", GetType(String), "-")

        Me.cmbSelectedDialog.Items.Add(dialogID)

        value = 0
        Me.Serializer.GetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), value)

        Me.Serializer.SetValue("DialogSetting.DialogList", "Dialog" & value.ToString, GetType(String), "Dialog_" & dialogID)

        value += 1

        Me.Serializer.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), value)

        Return True

    End Function

    ''' <summary>
    ''' Linear scan of column 0 of listDialog, the same ID column that the rename handler and the
    ''' add procedures rely on.
    ''' </summary>
    Private Function IsExistName(ByVal dialogID As String) As Boolean

        For i As Integer = 0 To listDialog.Items.Count - 1
            If dialogID = listDialog.Items.Item(i).SubItems(0).Text Then
                Return True
            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Accepts only ASCII digits and letters. An empty string passes because the loop never runs,
    ''' so callers test for "" separately.
    ''' </summary>
    Private Function IsLegalName(ByVal dialogID As String) As Boolean
        For i As Integer = 0 To dialogID.Length - 1
            If ((dialogID.Chars(i) >= "0" And dialogID.Chars(i) <= "9") Or _
                 (dialogID.Chars(i) >= "a" And dialogID.Chars(i) <= "z") Or _
                 (dialogID.Chars(i) >= "A" And dialogID.Chars(i) <= "Z")) = False Then

                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Maps kind indexes 0 to 6 to their default title key and returns an empty string for any
    ''' other kind.
    ''' </summary>
    Private Function GetDefaultTitle(ByVal dialogKindIndex As Integer) As String

        Select Case Me.dialogKindIndex
            Case 0
                Return "DialogNormal"
            Case 1
                Return "DialogRegionSet"
            Case 2
                Return "DialogPositionSet"
            Case 3
                Return "DialogColorExtract"
            Case 4
                Return "DialogBinary"
            Case 5
                Return "DialogClassificationModel"
            Case 6
                Return "DialogDictionaryModel"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Asks whether to overwrite only when the file already exists and returns the user's Yes or
    ''' No. A missing file yields Yes, so callers can treat Yes as clear to write.
    ''' </summary>
    Friend Function CheckFile(ByVal fileName As String) As System.Windows.Forms.DialogResult

        If FZ_FormBase.FZ_FormBase.IsExistFile(fileName) Then

            Dim msg As String
            Dim Title As String = Me.GetText("SaveOverwriteTitle")

            msg = """" & fileName & """" & Me.GetText("SaveOverwriteConfirm1") & vbCrLf & Me.GetText("SaveOverwriteConfirm2")

            Dim ret As DialogResult = FZ_CustomControl.MessageDialog.Show(Me, msg, Title, MessageBoxButtons.YesNo, False)

            Return ret

        End If

        Return DialogResult.Yes

    End Function

    ''' <summary>
    ''' Renames the focused dialog: validates the new ID, moves its element, and rebuilds the whole
    ''' DialogList in list order.
    ''' </summary>
    Private Sub skbDialogID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skbDialogID.ValueChanged
        If slctFlg = True And Not Me.listDialog.FocusedItem Is Nothing Then

            ' On an invalid or empty ID the old text is restored with slctFlg cleared, so the
            ' ValueChanged event raised by that restore is ignored.
            If ((IsLegalName(skbDialogID.TextString)) = False) Or (skbDialogID.TextString = "") Then
                FZ_CustomControl.MessageDialog.Show(Me, Me.GetText("DialogIDError"), Me.GetText("DialogList"), False)
                slctFlg = False
                skbDialogID.TextString = Me.listDialog.FocusedItem.SubItems(0).Text
                slctFlg = True
                Exit Sub
            End If
            ' Retyping the current ID also matches here, because the focused item is itself in the
            ' list.
            If IsExistName(skbDialogID.TextString) = True Then
                FZ_CustomControl.MessageDialog.Show(Me, Me.GetText("DialogIDExist"), Me.GetText("DialogList"), False)
                slctFlg = False
                skbDialogID.TextString = Me.listDialog.FocusedItem.SubItems(0).Text
                slctFlg = True
                Exit Sub
            Else

                Dim beforeStr As String = Me.listDialog.FocusedItem.SubItems(0).Text
                Dim AfterStr As String = skbDialogID.TextString

                ' The combo item is replaced in place and the previous selection is then
                ' re-applied, so the combo keeps pointing to the same position.
                Dim prevSlctIndex As Integer = Me.cmbSelectedDialog.SelectedIndex
                Dim selectedDialogIndex As Integer = Common.FindString(Me.cmbSelectedDialog, beforeStr)
                Me.cmbSelectedDialog.Items.Item(selectedDialogIndex) = AfterStr
                Me.cmbSelectedDialog.SelectedIndex = prevSlctIndex

                ' DialogSetting.SelectedDialog is updated only when the renamed dialog is the one
                ' selected in the combo.
                If selectedDialogIndex = Me.cmbSelectedDialog.SelectedIndex Then
                    Me.Serializer.SetValue("DialogSetting.SelectedDialog", "DialogID", GetType(String), AfterStr)
                End If

                ' The element is copied before the old one is deleted, so the settings survive
                ' under the new name.
                Me.Serializer.CopyElements("Dialog_" & beforeStr, "Dialog_" & AfterStr)
                Me.Serializer.DeleteElement("Dialog_" & beforeStr)
                Me.listDialog.FocusedItem.SubItems(0).Text = skbDialogID.TextString

                Me.Serializer.SetValue("Dialog_" & AfterStr, "DialogID", GetType(String), AfterStr)

                ' The whole list is rewritten from listDialog order, and DialogCount is reset to
                ' the item count, so every entry matches the renamed IDs.
                For i As Integer = 0 To listDialog.Items.Count - 1
                    Me.Serializer.SetValue("DialogSetting.DialogList", "Dialog" & i.ToString, GetType(String), "Dialog_" & Me.listDialog.Items.Item(i).SubItems(0).Text)
                Next
                Me.Serializer.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), Me.listDialog.Items.Count())

                Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)

                Me.flagDataChanged = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The remaining property handlers share one pattern: each writes one key under "Dialog_" &amp;
    ''' the current ID text, saves to the temp file and sets flagDataChanged. The ID box must
    ''' therefore hold the focused dialog's ID.
    ''' </summary>
    Private Sub skbTargetUnitLabel_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skbTargetUnitLabel.ValueChanged
        If slctFlg = True And Not Me.listDialog.FocusedItem Is Nothing Then
            Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetUnitLabel", GetType(String), skbTargetUnitLabel.TextString)
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            Me.flagDataChanged = True
        End If
    End Sub

    Private Sub numDialogX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDialogX.ValueChanged
        If slctFlg = True And Not Me.listDialog.FocusedItem Is Nothing Then
            Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "LocationX", GetType(Integer), CInt(numDialogX.Value))
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            Me.flagDataChanged = True
        End If
    End Sub

    Private Sub numDialogY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDialogY.ValueChanged
        If slctFlg = True And Not Me.listDialog.FocusedItem Is Nothing Then
            Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "LocationY", GetType(Integer), CInt(numDialogY.Value))
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            Me.flagDataChanged = True
        End If
    End Sub

    ''' <summary>
    ''' The title is stored as typed, but the list column shows its localized text. DisplayImage
    ''' then redraws the preview so that the new caption appears.
    ''' </summary>
    Private Sub skbDialogTitle_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skbDialogTitle.ValueChanged
        If slctFlg = True And Not Me.listDialog.FocusedItem Is Nothing Then
            Dim dialogID As String = skbDialogID.TextString
            Dim dialogTitle As String = skbDialogTitle.TextString

            Me.listDialog.FocusedItem.SubItems(1).Text = MessageManager.ConvertToLocalizedText(dialogTitle)

            Me.Serializer.SetValue("Dialog_" & dialogID, "DialogTitle", GetType(String), dialogTitle)
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            DisplayImage()
            Me.flagDataChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the target scene and rebuilds the unit combo for it. With no scene selected, the
    ''' scene key is cleared and the handler returns after saving.
    ''' </summary>
    Private Sub cmbDisplayTargetSceneNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDisplayTargetSceneNo.SelectedIndexChanged
        If slctFlg = True Then

            If cmbDisplayTargetSceneNo.SelectedItem IsNot Nothing Then

                Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetSceneNo", GetType(Integer), SelectedSceneNo)

            Else

                Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetSceneNo", GetType(String), "")
                SetButtonControl()
                Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
                Me.flagDataChanged = True
                Exit Sub

            End If

            ' The scene number is the text before the first "." (for "3.xxx" it is 3). A negative
            ' number is replaced by GetSceneNo().
            Dim tempstr As String() = cmbDisplayTargetSceneNo.SelectedItem.ToString().Split("."c)
            Dim sceneNo As Integer = CInt(tempstr(0))
            If sceneNo < 0 Then
                sceneNo = GetSceneNo()
            End If

            cmbDisplayTargetUnitNo.Items.Clear()

            Dim j As Integer
            Dim unitNo As Integer
            j = 0
            ' Units are walked from 0 until a title comes back empty, up to 10000 units. Comparing
            ' a String with Nothing in VB treats Nothing as "", so an empty title also ends the
            ' loop.
            While FZ_FormBase.FZ_FormBase.GetUnitTitle(sceneNo, j) <> Nothing And j <= 9999
                ' Kind 5 lists only "Classification" units and kind 6 only "ModelDictionary"
                ' units. Kind 1 leaves list building to CreateDisplayTargetUnitNoList, and other
                ' kinds list every unit.
                Select Case Me.dialogKindIndex
                    Case 5  'ModelClassificationDialog
                        If Common.GetUnitItemIdent(sceneNo, j) = "Classification" Then
                            cmbDisplayTargetUnitNo.Items.Add(Common.GetUnitTitleWithNo(sceneNo, j))
                        End If
                    Case 6  'ModelDictionaryDialog
                        If Common.GetUnitItemIdent(sceneNo, j) = "ModelDictionary" Then
                            cmbDisplayTargetUnitNo.Items.Add(Common.GetUnitTitleWithNo(sceneNo, j))
                        End If
                    Case 1
                        CreateDisplayTargetUnitNoList(sceneNo, j)
                    Case Else
                        cmbDisplayTargetUnitNo.Items.Add(Common.GetUnitTitleWithNo(sceneNo, j))

                End Select
                j += 1
            End While

            ' Moving the selection from -1 to 0 raises SelectedIndexChanged on the unit combo,
            ' whose handler also writes the unit keys. The keys are then written again here from
            ' the same item.
            If cmbDisplayTargetUnitNo.Items.Count <> 0 Then
                cmbDisplayTargetUnitNo.SelectedIndex = 0

                unitNo = Common.GetUnitNoFromTitle(cmbDisplayTargetUnitNo.SelectedItem.ToString())

                Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetUnitNo", GetType(Integer), unitNo)
                Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetUnitIdent", GetType(String), Common.GetUnitItemIdent(sceneNo, unitNo))

            Else

                Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetUnitNo", GetType(String), "")
                Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetUnitIdent", GetType(String), "")

            End If

            ' For kind 1 the figure list is rebuilt for the first unit, and its first entry is
            ' selected when one exists.
            If dialogKindIndex = 1 Then
                Me.cmbSettingTargetFigureNo.Items.Clear()

                If cmbDisplayTargetUnitNo.SelectedItem IsNot Nothing Then
                    unitNo = Common.GetUnitNoFromTitle(cmbDisplayTargetUnitNo.SelectedItem.ToString)
                    CreateSettingTargetFigureNoList(sceneNo, unitNo)

                    If Me.cmbSettingTargetFigureNo.Items.Count <> 0 Then
                        cmbSettingTargetFigureNo.SelectedIndex = 0
                    End If
                End If
            End If

            SetButtonControl()
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            Me.flagDataChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the target unit from the text before the first "." of the selected item. A leading
    ''' "*" is skipped, so "*12.xxx" gives unit 12 and "5.xxx" gives unit 5.
    ''' </summary>
    Private Sub cmbDisplayTargetUnitNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDisplayTargetUnitNo.SelectedIndexChanged

        Dim figFlg As Integer = 0
        ' This runs before the slctFlg check; with no unit selected the head is an empty string.
        Dim tempStr As String() = If(cmbDisplayTargetUnitNo.SelectedItem Is Nothing, New String() {""}, cmbDisplayTargetUnitNo.SelectedItem.ToString().Split("."c))

        Dim strHead As String = tempStr(0)
        If strHead.StartsWith("*") Then
            figFlg = 1
        End If

        If slctFlg = True Then

            Dim sceneNo As Integer
            Dim unitNo As Integer

            ' For kind 1 the figure list is rebuilt from the scene combo's text, which assumes
            ' that a scene is selected.
            If dialogKindIndex = 1 Then
                Me.cmbSettingTargetFigureNo.Items.Clear()

                Dim tempSceneStr As String() = cmbDisplayTargetSceneNo.SelectedItem.ToString().Split("."c)
                sceneNo = CInt(tempSceneStr(0))
                If sceneNo < 0 Then
                    sceneNo = GetSceneNo()
                End If

                If strHead <> "" Then
                    unitNo = CInt(strHead.Substring(figFlg, strHead.Length - figFlg))
                    CreateSettingTargetFigureNoList(sceneNo, unitNo)
                End If

                If Me.cmbSettingTargetFigureNo.Items.Count <> 0 Then
                    cmbSettingTargetFigureNo.SelectedIndex = 0
                End If

            End If

            If cmbDisplayTargetUnitNo.SelectedItem IsNot Nothing Then

                unitNo = CInt(strHead.Substring(figFlg, strHead.Length - figFlg))

                ' The unit's ident is looked up in SelectedSceneNo, or in GetSceneNo() when that
                ' value is negative.
                sceneNo = SelectedSceneNo
                If sceneNo < 0 Then
                    sceneNo = GetSceneNo()
                End If

                Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetUnitNo", GetType(Integer), unitNo)
                Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetUnitIdent", GetType(String), Common.GetUnitItemIdent(sceneNo, unitNo))
            Else
                Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetUnitNo", GetType(String), "")
                Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "DisplayTargetUnitIdent", GetType(String), "")
            End If

            SetButtonControl()
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            Me.flagDataChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the figure combo's SelectedIndex, which is -1 when nothing is selected, as the target
    ''' figure number.
    ''' </summary>
    Private Sub cmbSettingTargetFigureNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSettingTargetFigureNo.SelectedIndexChanged
        If slctFlg = True Then
            Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "SettingTargetFigureNo", GetType(Integer), cmbSettingTargetFigureNo.SelectedIndex)

            SetButtonControl()
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            Me.flagDataChanged = True
        End If
    End Sub

    ''' <summary>
    ''' The spinner's Value is stored as is under the Double type. The other spinner handlers below
    ''' follow the same pattern for their own keys.
    ''' </summary>
    Private Sub numTargetPositionXDataNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numTargetPositionXDataNo.ValueChanged
        If slctFlg = True Then
            Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "TargetPositionXDataNo", GetType(Double), numTargetPositionXDataNo.Value)
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            Me.flagDataChanged = True
        End If
    End Sub

    Private Sub numTargetPositionYDataNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numTargetPositionYDataNo.ValueChanged
        If slctFlg = True Then
            Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "TargetPositionYDataNo", GetType(Double), numTargetPositionYDataNo.Value)
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            Me.flagDataChanged = True
        End If
    End Sub

    ''' <summary>
    ''' The colour-channel handlers write one target data number each, under keys that DialogAddProc
    ''' seeds for kind 3.
    ''' </summary>
    Private Sub numColorRTargetDataNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numColorRTargetDataNo.ValueChanged
        If slctFlg = True Then
            Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "ColorRTargetDataNo", GetType(Double), numColorRTargetDataNo.Value)
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            Me.flagDataChanged = True
        End If
    End Sub

    Private Sub numColorGTargetDataNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numColorGTargetDataNo.ValueChanged
        If slctFlg = True Then
            Me.Serializer.SetValue("Dialog_" & skbDialogID.TextString, "ColorGTargetDataNo", GetType(Double), numColorGTargetDataNo.Value)
            Me.Serializer.Save(tempFolder & Common.GetTempFileName(), True)
            Me.flagDataChanged = True
        End If
    End Sub

End Class
