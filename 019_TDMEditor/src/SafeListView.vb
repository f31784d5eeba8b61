' ListView that handles reflected list-view notifications itself in virtual mode: when the
' selected bit of a range's state changes, it calls OnVirtualItemsSelectionRangeChanged and keeps
' the message from the base ListView, while every other message falls through to the base WndProc.
#Region "Imports"
Imports System.Runtime.InteropServices
#End Region

Public Class SafeListView
    Inherits System.Windows.Forms.ListView

    ' リストビュープロトコル
    Private Const WM_USER As Integer = &H400
    Private Const WM_REFLECT As Integer = 8192
    Private Const WM_NOTIFY As Integer = 78       ' &H4E

    ' ・仮想リスト (Data 用)
    ' 選択状態の変更
    Private Const LVN_ODSTATECHANGED As Integer = -115    ' LVN_FIRST - 15    // (WM_NOTIFYのNMHDRにより渡される)

    ' ListViewItem.Selectedの状態
    ' listviewitem.cs
    Private Const LVIS_SELECTED As Integer = &H2

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        If MyWndProc(m) Then
            ' 親に渡さない
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    Private Function MyWndProc(ByRef m As System.Windows.Forms.Message) As Boolean
        Select Case m.Msg
            ' &H204E is WM_REFLECT plus WM_NOTIFY (8192 + 78), the form in which a notification is
            ' reflected back to this control.
            Case &H204E      ' Reflected message.
                Dim hdr As NMHDR = Nothing
                ' Only the leading header is read first, to learn the notification code before the
                ' full structure is unpacked.
                hdr = CType(Marshal.PtrToStructure(m.LParam, GetType(NMHDR)), NMHDR)

                Select Case hdr.code
                    Case LVN_ODSTATECHANGED
                        If Me.VirtualMode = True Then
                            If m.LParam <> Nothing Then ' アイテムの状態が変更された
                                Dim m_stateChanged As NMLVODSTATECHANGE = CType(m.GetLParam(GetType(NMLVODSTATECHANGE)), NMLVODSTATECHANGE)

                                Dim changed As Boolean
                                ' LVIS_SELECTEDの状態に変化があった
                                changed = ((m_stateChanged.uNewState And LVIS_SELECTED) <> (m_stateChanged.uOldState And LVIS_SELECTED))
                                If changed Then
                                    ' NOTE : 処理的にここである必要はない
                                    ' OnVirtualItemsSelectionRangeChangedメソッドのほうで処理してもよい。
                                    Dim e As New System.Windows.Forms.ListViewVirtualItemsSelectionRangeChangedEventArgs(m_stateChanged.iFrom, m_stateChanged.iTo, (m_stateChanged.uNewState And LVIS_SELECTED) <> 0)
                                    Me.OnVirtualItemsSelectionRangeChanged(e)
                                End If

                                ' Returned even when the selected bit did not change, so any
                                ' state-change notification with a non-null LParam is consumed in
                                ' virtual mode.
                                Return True ' 親に渡さない
                            End If
                        End If
                End Select
        End Select

        Return False
    End Function

    ''' <summary>
    ''' Declared sequential with the header first so GetLParam can copy the notification memory into
    ''' it field by field; iFrom and iTo bound the affected item range.
    ''' </summary>
    <StructLayoutAttribute(LayoutKind.Sequential)> _
    Public Class NMLVODSTATECHANGE

        Public hdr As NMHDR
        Public iFrom As Integer = 0
        Public iTo As Integer = 0
        Public uNewState As Integer = 0
        Public uOldState As Integer = 0

    End Class

    <StructLayoutAttribute(LayoutKind.Sequential)> _
    Public Structure NMHDR

        Public hwndFrom As System.IntPtr
        Public idFrom As System.IntPtr
        Public code As Integer

    End Structure
End Class
