''' <summary>
''' Finds and builds a unit's settings UI from the unit's UI identifier. The identifier selects a
''' "TDM" definition, and the "type" attribute of a node in it names the class to create. The create
''' methods resolve that name by reflection and instantiate it. If the object is the expected base
''' class, they load the unit's settings into it before returning it. Callers can check with the
''' IsSupport methods first, and any failure during creation yields Nothing instead of an exception.
''' </summary>
Public Class ProcItemUiFactory

    ''' <summary>
    ''' A nonzero return from GetUnitData makes the identifier come from GetUnitItemIdent; on zero,
    ''' whatever uiIdent holds after the call is used.
    ''' </summary>
    Private Shared Function GetUiIdent(ByVal unitNo As Integer) As String
        Dim uiIdent As String = ""
        Dim ret As Integer = FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, "uiIdent", uiIdent)
        If (ret) Then
            uiIdent = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitNo)
        End If
        Return uiIdent
    End Function
    ''' <summary>
    ''' Returns True for every scene and unit, as does the one-argument overload below.
    ''' </summary>
    Public Shared Function IsSupportMultiDialogStyleProcItemUi( _
                    ByVal sceneNo As Integer, _
                    ByVal unitNo As Integer) As Boolean
        Return True
    End Function

    Public Shared Function IsSupportMultiDialogStyleProcItemUi( _
                ByVal unitNo As Integer) As Boolean
        Return True
    End Function


    ''' <summary>
    ''' Returns the "SETTINGUI" node of the unit's "TDM" definition, the node CreateProcItemOwnForm
    ''' takes as uiInfo.
    ''' </summary>
    Public Shared Function CreateProcItemUiInfo( _
            ByVal unitNo As Integer) As VariableManager.XmlNodeInfo
        Dim uiIdent As String = GetUiIdent(unitNo)
        Dim uiInfo As VariableManager.XmlNodeInfo = VariableManager.UiDefinitions.GetDefine( _
                                    uiIdent, _
                                    "TDM", "SETTINGUI")
        Return uiInfo
    End Function

    ''' <summary>
    ''' True only when a "TDM" definition exists and its "SETTINGUI" node has a nonempty "type"
    ''' attribute, the two things CreateProcItemOwnForm needs.
    ''' </summary>
    Public Shared Function IsSupportProcItemOwnForm(ByVal unitNo As Integer) As Boolean
        Dim uiIdent As String = GetUiIdent(unitNo)
        If (Not VariableManager.UiDefinitions.IsDefined(uiIdent, "TDM")) Then
            Return False
        End If
        Dim uiInfo As VariableManager.XmlNodeInfo = VariableManager.UiDefinitions.GetDefine( _
                                    uiIdent, _
                                    "TDM", "SETTINGUI")
        Dim typename As String = uiInfo.GetAttribute("type")
        If (String.IsNullOrEmpty(typename)) Then Return False
        Return True
    End Function

    Public Shared Function CreateProcItemOwnForm(ByVal unitNo As Integer) As ProcItemSettingForm
        Dim uiIdent As String = GetUiIdent(unitNo)
        Dim uiInfo As VariableManager.XmlNodeInfo = VariableManager.UiDefinitions.GetDefine( _
                                    uiIdent, _
                                    "TDM", "SETTINGUI")
        Return CreateProcItemOwnForm(uiInfo, unitNo)
    End Function

    Public Shared Function CreateProcItemOwnForm( _
            ByVal uiInfo As VariableManager.XmlNodeInfo, _
            ByVal unitNo As Integer) As ProcItemSettingForm
        Dim instance As Object = Nothing
        Try
            Dim typename As String = uiInfo.GetAttribute("type")
            Dim instanceType As Type = Nothing

            ' A dotted name whose first part is not "ProcItemDialog" (any case) is looked up in
            ' the assembly named by that part, so "Foo.Bar.Panel" loads assembly "Foo". Other
            ' names go to Type.GetType, which searches the calling assembly and mscorlib.
            Dim segments() As String = Split(typename, ".")
            If (segments.Length > 1 AndAlso _
                String.Compare(segments(0), "ProcItemDialog", True) <> 0) Then
                Dim assm As Reflection.Assembly = Reflection.Assembly.Load(segments(0))
                instanceType = assm.GetType(typename)
            Else
                instanceType = Type.GetType(typename)
            End If
            instance = System.Activator.CreateInstance(instanceType)
        Catch ex As Exception
            instance = Nothing
        End Try

        Dim form As ProcItemSettingForm = Nothing
        ' An object of any other type is dropped, and LoadSetting runs only on a created form,
        ' before the caller gets it.
        If (instance IsNot Nothing) Then
            If (TypeOf instance Is ProcItemSettingForm) Then
                form = CType(instance, ProcItemSettingForm)
                form.LoadSetting(unitNo)
            End If
        End If
        Return form
    End Function

    ''' <summary>
    ''' Checks only that a "TDM" definition exists, not that any page type in it resolves.
    ''' </summary>
    Public Shared Function IsSupprtProcItemPage(ByVal unitNo As Integer) As Boolean
        Dim uiIdent As String = GetUiIdent(unitNo)
        Return VariableManager.UiDefinitions.IsDefined(uiIdent, "TDM")
    End Function

    Public Shared Function CreateProcItemSettingPage( _
            ByVal pageInfo As VariableManager.XmlNodeInfo, _
            ByVal unitNo As Integer) As ProcItemSettingPage
        Dim instance As Object = Nothing
        Try
            Dim typename As String = pageInfo.GetAttribute("type")
            Dim instanceType As Type = Nothing
            ' Resolves the type the same way as CreateProcItemOwnForm, but returns Nothing at once
            ' on failure.
            Dim segments() As String = Split(typename, ".")
            If (segments.Length > 1 AndAlso _
                String.Compare(segments(0), "ProcItemDialog", True) <> 0) Then
                Dim assm As Reflection.Assembly = Reflection.Assembly.Load(segments(0))
                instanceType = assm.GetType(typename)
            Else
                instanceType = Type.GetType(typename)
            End If
            instance = System.Activator.CreateInstance(instanceType)
        Catch ex As Exception
            Return Nothing
        End Try


        Try
            Dim ret As ProcItemSettingPage = Nothing
            ' Definitions are fetched before the type check, and an exception from them or from
            ' LoadSettings also yields Nothing.
            Dim paramDefinitions As VariableManager.ParamDefinitionCollection _
                = VariableManager.ParamDefinition.GetUnitParamDefinitions(unitNo)
            If (instance IsNot Nothing) Then
                If (TypeOf instance Is ProcItemSettingPage) Then
                    ret = CType(instance, ProcItemSettingPage)
                    ret.LoadSettings(unitNo, pageInfo, paramDefinitions)
                End If
            End If
            Return ret
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
