''' <summary>
''' Rebuilds a tab-based custom dialog from data held by a Serializer and manages the parts placed
''' on its pages. LoadFromFile finds every concrete direct subclass of FormParts_Base in the calling
''' assembly and stores the list in m_itemList, which GetItemType then searches. It then restores
''' the tab pages and creates each stored part by type name, setting its location, size and stacking
''' order. Finally it copies every stored writable property onto the controls through
''' UpdateControls. The remaining Sub methods visit each page's direct children and forward one call
''' to every FormParts_Base part, while AddItem places a new part under a name unique across all
''' pages.
''' </summary>
Public Class CommonUISettingClass
    ''' <summary>
    ''' Filled only by LoadFromFile and read by GetItemType, so GetItemType fails before a load has
    ''' run.
    ''' </summary>
    Public m_itemList As List(Of Type)

    Public Sub LoadFromFile(ByRef Serializer As Serializer, ByRef tabControl As TabControl)
        'アイテムのリストを取得
        m_itemList = GetFormPartsList()

        Try
            '表示をクリア
            UpdateControls(Serializer, tabControl.TopLevelControl, False)


            'タブページを登録
            For Each itemName As String In Serializer.GetChildName(Serializer.GetControlPath(tabControl))
                ' Each child element under the tab control's path becomes one page, and the
                ' element name is assigned before the stored Name, Text and Size are read.
                Dim tabPage1 As New CustomTabPage
                tabPage1.Name = itemName
                Serializer.GetValue(Serializer.GetControlPath(tabControl) & "." & itemName, "Name", GetType(String), tabPage1.Name)
                Serializer.GetValue(Serializer.GetControlPath(tabControl) & "." & itemName, "Text", GetType(String), tabPage1.Text)
                Serializer.GetValue(Serializer.GetControlPath(tabControl) & "." & itemName, "Size", GetType(Size), tabPage1.Size)

                tabControl.Controls.Add(tabPage1)
            Next
            'タブコントロールのサイズも更新
            Serializer.GetValue(Serializer.GetControlPath(tabControl), "Size", GetType(Size), tabControl.Size)

            ' Reads every page's BackColor into a list and then writes the same colours back by
            ' index.
            UpdateTabSwitch(tabControl)

            'それぞれのタブページの項目を設定
            For Each customTab As CustomTabPage In tabControl.Controls
                'タブISステップ名を取得
                Dim tabPath As String = Serializer.GetControlPath(customTab)
                Dim itemList() As String = Serializer.GetChildName(tabPath)

                For Each itemName As String In itemList
                    Dim itemxml As FormParts_Base = Nothing

                    Dim typeName As String = ""
                    Serializer.GetValue(tabPath & "." & itemName, "TypeName", GetType(String), typeName)

                    'パーツを生成
                    itemxml = CreateParts(Serializer, GetItemType(typeName))

                    ' The part is put on the page before its Name, Location and Size are set from
                    ' the stored values.
                    customTab.Controls.Add(itemxml)

                    itemxml.Name = itemName
                    Serializer.GetValue(tabPath & "." & itemName, "Location", GetType(Point), itemxml.Location)
                    Serializer.GetValue(tabPath & "." & itemName, "Size", GetType(Size), itemxml.Size)
                Next

                ' Restores stacking order by visiting target indexes in ascending order and moving
                ' the part whose stored ChildIndex matches each one. For example, stored indexes
                ' 2, 0 and 1 move the second part to 0, then the third to 1, then the first to 2.
                For i As Integer = 0 To customTab.Controls.Count - 1
                    For Each parts As FormParts_Base In customTab.Controls
                        Dim number As Integer = 0
                        Serializer.GetValue(tabPath & "." & parts.Name, "ChildIndex", GetType(Integer), number)

                        If number = i Then
                            customTab.Controls.SetChildIndex(parts, number)
                        End If
                    Next
                Next
                ' Handlers are removed from every part on the page before UpdateControls below
                ' writes the stored properties.
                For Each parts As FormParts_Base In customTab.Controls
                    parts.RemoveEventHandler()
                Next

                ' Applies the stored properties to each part and, recursively, to its children.
                For Each ctrl As Control In customTab.Controls
                    UpdateControls(Serializer, ctrl, True)
                Next

            Next

        Catch ex As Exception
            ' Any failure stops the load at that point, leaves the pages and parts already added,
            ' and reports only the message.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Function GetFormPartsList() As List(Of Type)
        'アセンブリに含まれるオブジェクトを取得
        Dim itemList As New List(Of Type)
        ' Types come from the assembly of the method's caller, not necessarily from the one that
        ' declares FormParts_Base.
        Dim assembly As System.Reflection.Assembly = _
            System.Reflection.Assembly.GetCallingAssembly()
        For Each ccListName As Type In assembly.GetTypes()
            ' BaseType Is matches only direct subclasses, so a class derived from another part
            ' class is not listed.
            If ccListName.IsAbstract = False And ccListName.BaseType Is GetType(FormParts_Base) Then
                itemList.Add(ccListName)
            End If
        Next

        Return itemList
    End Function

    Public Sub UpdateControls(ByRef Serializer As Serializer, ByVal control As Control, Optional ByVal updateChild As Boolean = True)
        '表示名にあったセットするファイルを取得
        Dim path As String = Serializer.GetControlPath(control)

        ' With no stored element for this control the method returns at once, and its children are
        ' not visited either.
        If Not Serializer.ElementExist(path) Then
            Exit Sub
        End If

        Dim propertyList() As System.Reflection.PropertyInfo = _
            control.GetType().GetProperties(System.Reflection.BindingFlags.Public Or _
                                            System.Reflection.BindingFlags.Instance)
        For Each prop As System.Reflection.PropertyInfo In propertyList
            'プロパティだがセットできないプロパティはスキップ
            If Not prop.CanWrite Then
                Continue For
            End If

            '該当する値があるか
            Dim value As Object = Nothing
            'シリアライズ化できるデータか
            If Serializer.GetValue(path, prop.Name, prop.PropertyType, value) And Common.IsLegalType(prop.PropertyType) Then
                prop.SetValue(control, value, Nothing)
            End If
        Next

        ' The recursion keeps passing True, so the whole subtree below this control is updated.
        If updateChild Then
            For Each ctrl As Control In control.Controls
                UpdateControls(Serializer, ctrl, updateChild)
            Next
        End If
    End Sub

    Public Sub UpdateTabSwitch(ByVal control As TabControl)
        Dim tabControlSwitch As New List(Of Color)

        'タブの色
        For Each tabPage As TabPage In control.TabPages
            tabControlSwitch.Add(tabPage.BackColor)
        Next

        For i As Integer = 0 To control.TabPages.Count - 1
            control.TabPages(i).BackColor = tabControlSwitch(i)
        Next
    End Sub

    Public Function GetItemType(ByVal name As String) As Type
        'アイテムタイプから型を取得
        For Each itemType As Type In m_itemList
            ' Names are compared with FullName, so the stored TypeName must include the namespace.
            ' Nothing is returned when no type matches.
            If itemType.FullName = name Then
                Return itemType
            End If
        Next

        Return Nothing
    End Function

    Public Function CreateParts(ByRef Serializer As Serializer, ByVal obj As Type) As FormParts_Base
        'パーツを生成
        Dim parts As FormParts_Base = Activator.CreateInstance(obj)

        parts.Serializer = Serializer
        Return parts
    End Function

    'パーツにイメージ管理ウィンドウのセット
    Public Sub SetSetupImageEvent(ByRef tabControl As TabControl, ByVal imageWindow As SetupImageManager)
        ' Only direct children of each page are checked, with the same direct-subclass test used
        ' in GetFormPartsList.
        For Each tabPage As TabPage In tabControl.Controls
            For Each obj As Control In tabPage.Controls
                If obj.GetType().BaseType Is GetType(FormParts_Base) Then
                    Dim parts As FormParts_Base = obj

                    parts.SetSetupImage(imageWindow)
                End If
            Next
        Next
    End Sub

    'パーツにイメージ管理ウィンドウのセット
    Public Sub GetSetupImageEvent(ByRef tabControl As TabControl, ByVal imageWindow As SetupImageManager)
        For Each tabPage As TabPage In tabControl.Controls
            For Each obj As Control In tabPage.Controls
                If obj.GetType().BaseType Is GetType(FormParts_Base) Then
                    Dim parts As FormParts_Base = obj

                    parts.GetSetupImage(imageWindow)
                End If
            Next
        Next
    End Sub

    'イベントの初期化
    Public Sub InitializeEvent(ByRef tabControl As TabControl)
        ' Calls InitializeSetting on each qualifying part, visiting pages in their order in the
        ' tab control.
        For Each tabPage As TabPage In tabControl.Controls
            For Each obj As Control In tabPage.Controls
                If obj.GetType().BaseType Is GetType(FormParts_Base) Then
                    Dim parts As FormParts_Base = obj

                    parts.InitializeSetting()
                End If
            Next
        Next
    End Sub

    'メッセージテキストのセット
    Public Sub SetMessageTextEvent(ByRef tabControl As TabControl)
        For Each tabPage As TabPage In tabControl.Controls
            For Each obj As Control In tabPage.Controls
                If obj.GetType().BaseType Is GetType(FormParts_Base) Then
                    Dim parts As FormParts_Base = obj

                    parts.SetMessageText()
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Calls Finalizing on each qualifying part found directly on a page.
    ''' </summary>
    Public Sub FinalizeEvent(ByRef tabControl As TabControl)
        For Each tabPage As TabPage In tabControl.Controls
            For Each obj As Control In tabPage.Controls
                If obj.GetType().BaseType Is GetType(FormParts_Base) Then
                    Dim parts As FormParts_Base = obj

                    parts.Finalizing()
                End If
            Next
        Next
    End Sub

    Public Function AddItem(ByRef Serializer As Serializer, ByVal page As TabPage, ByVal obj As Type, ByVal location As Point, ByVal editMode As MODE, ByVal tabControl As TabControl) As FormParts_Base
        'ひとつのオブジェクトを生成
        Dim parts As FormParts_Base = CreateParts(Serializer, obj)

        ' The part is added before it is named, so the uniqueness scan in GetUsableName also sees
        ' it.
        page.Controls.Add(parts)

        '位置を設定
        parts.Location = location

        '一意の名前を設定
        parts.Name = GetUsableName(parts, tabControl)

        'モードを設定
        parts.EditMode = editMode

        Return parts
    End Function

    Public Function GetUsableName(ByVal control As Object, ByVal tabControl As TabControl) As String
        Dim usableNumber As Integer = 0
        ' Candidates are the type name followed by a counter starting at 0. For example, if T0 and
        ' T1 already exist, the loop returns T2.
        Dim baseText As String = control.GetType.Name & usableNumber.ToString()

        Do While IsExistName(baseText, tabControl)
            usableNumber = usableNumber + 1
            baseText = control.GetType.Name & usableNumber.ToString()
        Loop

        Return baseText
    End Function

    Public Function IsExistName(ByVal name As String, ByVal tabControl As TabControl) As String
        ' Only the direct children of each page are compared, so names of controls nested inside
        ' parts are not checked.
        For Each page As TabPage In tabControl.TabPages
            For Each control As Control In page.Controls
                If name = control.Name Then
                    Return True
                End If
            Next
        Next

        Return False
    End Function
End Class
