Imports VariableManager

Public Class UiDefinitionsTests
    <Fact>
    Public Sub SettingUiOfAnItemNamesItsFormPageAndItsParameterPage()
        ' A definition is looked up by item name, then "TDM", then node name.
        Dim ui As XmlNodeInfo = UiDefinitions.GetDefine("MultiImaging", "TDM", "SETTINGUI")
        ' Child(0) names the form page type and its class, and Child(1) is the parameter list
        ' page.
        Assert.Equal("ProcItemDialog.ProcItemFormContainerPage", ui.Child(0).GetAttribute("type"))
        Assert.Equal("MultiImaging_UI.NormalForm", ui.Child(0).GetAttribute("className"))
        Assert.Equal("ProcItemDialog.ParamListPage", ui.Child(1).GetAttribute("type"))
        Assert.Equal(2, ui.Child(1).Child("paramList").Child("input").ChildCount)
    End Sub

    <Fact>
    Public Sub UnknownItemIsNotDefinedAndHasNoDefinition()
        ' An unknown item is not defined, and a known item with an unknown node name also gives
        ' Nothing.
        Assert.False(UiDefinitions.IsDefined("NoSuchItem", "TDM"))
        Assert.Null(UiDefinitions.GetDefine("NoSuchItem", "TDM", "SETTINGUI"))
        Assert.Null(UiDefinitions.GetDefine("MultiImaging", "TDM", "NOSUCHNODE"))
    End Sub
End Class
