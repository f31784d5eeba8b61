Partial Class SecuritySettingForm2
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Friend WithEvents btnUpdate As FZ_CustomControl.ImageButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabAccountList As System.Windows.Forms.TabPage

    Friend WithEvents grpUserAccount As FZ_CustomControl.GroupPanel
    Friend WithEvents lvUserAccount As System.Windows.Forms.ListView


    Friend WithEvents btnDeleteUser As FZ_CustomControl.ImageButton
    Friend WithEvents btnChangeUserSetting As FZ_CustomControl.ImageButton
    Friend WithEvents btnAddUser As FZ_CustomControl.ImageButton
    Friend WithEvents TabOperationLimitation As System.Windows.Forms.TabPage
    Friend WithEvents lblFilterGroup As FZ_CustomControl.LabelEx
    Friend WithEvents TabSettingData As System.Windows.Forms.TabPage
    Friend WithEvents grpSaveToFile As FZ_CustomControl.GroupPanel
    Friend WithEvents lblSaveFileName As FZ_CustomControl.LabelEx
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents btnSave As FZ_CustomControl.ImageButton
    Friend WithEvents fldSaveFileName As FZ_CustomControl.FileDialog
    Friend WithEvents grpDeleteSettingFile As FZ_CustomControl.GroupPanel
    Friend WithEvents lblWarning As FZ_CustomControl.LabelEx
    Friend WithEvents btnDelete As FZ_CustomControl.ImageButton
    Friend WithEvents grpLoadFromFile As FZ_CustomControl.GroupPanel
    Friend WithEvents btnLoad As FZ_CustomControl.ImageButton
    Friend WithEvents fldLoadFileName As FZ_CustomControl.FileDialog
    Friend WithEvents lblLoadFileName As FZ_CustomControl.LabelEx
    Friend WithEvents TabLayoutLimitation As System.Windows.Forms.TabPage
    Friend WithEvents btnUG0 As FZ_CustomControl.ImageButton
    Friend WithEvents btnUG7 As FZ_CustomControl.ImageButton
    Friend WithEvents btnUG6 As FZ_CustomControl.ImageButton
    Friend WithEvents btnUG5 As FZ_CustomControl.ImageButton
    Friend WithEvents btnUG4 As FZ_CustomControl.ImageButton
    Friend WithEvents btnUG3 As FZ_CustomControl.ImageButton
    Friend WithEvents btnUG2 As FZ_CustomControl.ImageButton
    Friend WithEvents btnUG1 As FZ_CustomControl.ImageButton
    Friend WithEvents lstButtonImage As System.Windows.Forms.ImageList
    Friend WithEvents btnAllUG As FZ_CustomControl.ImageButton
    Friend WithEvents pnlLayoutList As FZ_CustomControl.ImagePanel
    Friend WithEvents pnlAccessControlList As FZ_CustomControl.ImagePanel
    Friend WithEvents pnlAccessControlListHeader As FZ_CustomControl.ImagePanel
    Friend WithEvents lblAccessControlUG7 As FZ_CustomControl.LabelEx
    Friend WithEvents lblAccessControlUG4 As FZ_CustomControl.LabelEx
    Friend WithEvents lblAccessControlUG2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblAccessControlUG6 As FZ_CustomControl.LabelEx
    Friend WithEvents lblAccessControlUG1 As FZ_CustomControl.LabelEx
    Friend WithEvents lblAccessControlUG3 As FZ_CustomControl.LabelEx
    Friend WithEvents lblAccessControlUG0 As FZ_CustomControl.LabelEx
    Friend WithEvents lblAccessControlUG5 As FZ_CustomControl.LabelEx
    Friend WithEvents pnlLayoutListHeader As FZ_CustomControl.ImagePanel
    Friend WithEvents lblLayoutUG7 As FZ_CustomControl.LabelEx
    Friend WithEvents lblLayoutUG4 As FZ_CustomControl.LabelEx
    Friend WithEvents lblLayoutUG2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblLayoutUG6 As FZ_CustomControl.LabelEx
    Friend WithEvents lblLayoutUG1 As FZ_CustomControl.LabelEx
    Friend WithEvents lblLayoutUG3 As FZ_CustomControl.LabelEx
    Friend WithEvents lblLayoutUG0 As FZ_CustomControl.LabelEx
    Friend WithEvents lblLayoutUG5 As FZ_CustomControl.LabelEx
    Friend WithEvents TabSwitchButtons1 As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents grpNonOperationLogout As FZ_CustomControl.GroupPanel
    Friend WithEvents vscNonOperationTime As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblNonOperationTime As FZ_CustomControl.LabelEx
    Friend WithEvents lblMinutes As FZ_CustomControl.LabelEx
End Class
