' Binds the unit-graphic combo box and the sub-number control to per-unit values kept in UnitDataN
' under keys prefixed with innerUnitNo, such as "0.unitNo" and "0.subNo". ProcUnitDataLoad copies
' the stored values into the controls, and the two change handlers write edits back and repaint
' imgMain so the preview follows. isVariableSet looks up a name in the unit's inputAssignment
' list.
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

#Region "フィールド"
#End Region
#Region "プロシージャ"
    ''' <summary>
    ''' コントロールのプロパティからコンボボックスを選択する
    ''' </summary>
    Private Sub ProcUnitDataLoad()

        Dim targetUnitNo, targetSubNo, currentNo As Integer
        Dim gtype As String

        targetUnitNo = 0
        ' Despite its name, targetSubNo holds the stored unit number that the loop searches for.
        targetSubNo = Me.UnitDataN(Me.innerUnitNo.ToString & ".unitNo")
        Try
            For currentNo = 0 To FZ_FormBase.FZ_FormBase.GetUnitCount - 1
                gtype = cmbUnitGraphic.Items(currentNo).ToString

                ' An item may start with a "*" mark, and targetUnitNo becomes the offset that
                ' skips it.
                If gtype.Substring(0, 1) <> "*" Then
                    targetUnitNo = 0
                Else
                    targetUnitNo = 1
                End If

                ' The number is the text before the first period, so "*3.Label" gives 3; an item
                ' without a numeric prefix throws and ends in the catch.
                If targetSubNo = CInt(gtype.Substring(targetUnitNo, gtype.Length - targetUnitNo).Split(".".ToCharArray)(0)) Then
                    ' Setting SelectedIndex raises SelectedIndexChanged, which writes the same
                    ' number back and refreshes imgMain.
                    cmbUnitGraphic.SelectedIndex = currentNo
                    Exit For
                End If
            Next
        Catch ex As Exception
            '0番目を選択する
            If cmbUnitGraphic.Items.Count <> 0 Then
                cmbUnitGraphic.SelectedIndex = 0
            End If
        End Try

        Me.valSubNo.Value = Me.UnitDataN(Me.innerUnitNo.ToString & ".subNo")


    End Sub
    ''' <summary>
    ''' プロパティに選択内容を書き込む
    ''' </summary>
    Private Sub cmbUnitGraphic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnitGraphic.SelectedIndexChanged
        Dim targetUnitNo As Integer
        Dim gtype As String
        'ダミー行
        targetUnitNo = 0

        gtype = Me.cmbUnitGraphic.SelectedItem.ToString
        If gtype.Substring(0, 1) <> "*" Then
            targetUnitNo = 0
        Else
            targetUnitNo = 1
        End If
        ' Parses the item the same way as ProcUnitDataLoad, so the stored value matches what a
        ' later load searches for.
        Me.UnitDataN(Me.innerUnitNo.ToString & ".unitNo") = CInt(gtype.Substring(targetUnitNo, gtype.Length - targetUnitNo).Split(".".ToCharArray)(0))

        Me.imgMain.Refresh()
    End Sub
    ''' <summary>
    ''' プロパティに選択内容を書き込む
    ''' </summary>
    Private Sub valSubNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valSubNo.ValueChanged
        Me.UnitDataN(Me.innerUnitNo.ToString & ".subNo") = Me.valSubNo.Value
        Me.imgMain.Refresh()
    End Sub
#End Region
    ''' <summary>
  ''' 変数が定義されているかどうか返す
  ''' </summary>
  ''' <param name="Ident">変数名称</param>
  ''' <returns>True:定義されている</returns>
  Private Function isVariableSet(ByVal Ident As String) As Boolean
    Dim assignments(), assignItem(), combined, str As String

    combined = "" : str = ""
    Me.GetUnitData(Me.unitNo, "inputAssignment", str)
    ' Entries are separated by ";" and each is name:value, so for "a:1;b:2" the name "b" returns
    ' True.
    assignments = str.Split(";".ToCharArray)
    combined = ""
    For Each combined In assignments
      assignItem = combined.Split(":".ToCharArray)
      If assignItem(0) = Ident Then Return True
    Next
    Return False
  End Function
End Class
