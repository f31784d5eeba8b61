Imports FZ_CustomControl
Imports FZ_FormBase

Partial Class ParallelForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Friend WithEvents tabParallel As System.Windows.Forms.TabControl
    Friend WithEvents tabSetting As System.Windows.Forms.TabPage
    Friend WithEvents tabMonitor As System.Windows.Forms.TabPage
    Friend WithEvents lblNumberOfDelay As FZ_CustomControl.LabelEx
    Friend WithEvents lblTimeout As FZ_CustomControl.LabelEx
    Friend WithEvents lblOutputTime As FZ_CustomControl.LabelEx
    Friend WithEvents lblGateONDelay As FZ_CustomControl.LabelEx
    Friend WithEvents lblPeriod As FZ_CustomControl.LabelEx
    Friend WithEvents lblControl As FZ_CustomControl.LabelEx
    Friend WithEvents lblPolarity As FZ_CustomControl.LabelEx
    Friend WithEvents numNumberOfDelay As FZ_CustomControl.NumericBox
    Friend WithEvents numTimeout As FZ_CustomControl.NumericBox
    Friend WithEvents numOutputTime As FZ_CustomControl.NumericBox
    Friend WithEvents numGateONDelay As FZ_CustomControl.NumericBox
    Friend WithEvents numPeriod As FZ_CustomControl.NumericBox
    Friend WithEvents cmbControl As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPolarity As System.Windows.Forms.ComboBox
    Friend WithEvents pnlOneshot As FZ_CustomControl.GroupPanel
    Friend WithEvents numOneShot As FZ_CustomControl.NumericBox
    Friend WithEvents lblOneshotOutputTim As FZ_CustomControl.LabelEx
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnTabSwitch As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents chkOneshot As System.Windows.Forms.CheckBox
    Friend WithEvents pnlOutput As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlDO As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlInput As FZ_CustomControl.GroupPanel
    Friend WithEvents LabelEx1 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx7 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx5 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx4 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx3 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx2 As FZ_CustomControl.LabelEx
    Friend WithEvents btnReady As FZ_CustomControl.ImageButton
    Friend WithEvents btnErr As FZ_CustomControl.ImageButton
    Friend WithEvents btnGate As FZ_CustomControl.ImageButton
    Friend WithEvents btnOr As FZ_CustomControl.ImageButton
    Friend WithEvents btnRun As FZ_CustomControl.ImageButton
    Friend WithEvents LabelEx6 As FZ_CustomControl.LabelEx
    Friend WithEvents btnBusy As FZ_CustomControl.ImageButton
    Friend WithEvents LabelEx23 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx22 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx21 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx20 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx19 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx18 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx17 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx16 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx15 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx14 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx13 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx12 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx11 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx10 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx9 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx8 As FZ_CustomControl.LabelEx
    Friend WithEvents btnDo15 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo14 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo13 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo12 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo11 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo10 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo9 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo8 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo7 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo6 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo5 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo4 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo3 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo2 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo1 As FZ_CustomControl.ImageButton
    Friend WithEvents btnDo0 As FZ_CustomControl.ImageButton
    Friend WithEvents lstButtonImage As System.Windows.Forms.ImageList
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ipnlStep As FZ_CustomControl.ImagePanel
    Friend WithEvents lblStep As FZ_CustomControl.LabelEx

End Class
