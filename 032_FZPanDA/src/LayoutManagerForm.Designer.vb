<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LayoutManagerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LayoutManagerForm))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnEdit = New System.Windows.Forms.ToolStripButton
        Me.btnProperty = New System.Windows.Forms.ToolStripButton
        Me.btnGallery = New System.Windows.Forms.ToolStripButton
        Me.btnMacroEditor = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnLoad = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnCopy = New System.Windows.Forms.ToolStripButton
        Me.btnPaste = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmenuLayout = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmenuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuProperty = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuGallery = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuMacroEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.cmenuLoad = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.cmenuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.cmenuClear = New System.Windows.Forms.ToolStripMenuItem
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.lstMain = New System.Windows.Forms.ListView
        Me.colTitle = New System.Windows.Forms.ColumnHeader
        Me.colGallery = New System.Windows.Forms.ColumnHeader
        Me.colMacroProgram = New System.Windows.Forms.ColumnHeader
        Me.colRUN = New System.Windows.Forms.ColumnHeader
        Me.colOutput = New System.Windows.Forms.ColumnHeader
        Me.ToolStrip1.SuspendLayout()
        Me.cmenuLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEdit, Me.btnProperty, Me.btnGallery, Me.btnMacroEditor, Me.ToolStripSeparator1, Me.btnLoad, Me.btnSave, Me.ToolStripSeparator2, Me.btnCopy, Me.btnPaste, Me.ToolStripSeparator8, Me.btnClear, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(324, 25)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnEdit
        '
        Me.btnEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEdit.Image = My.Resources.Resources.btnEdit
        Me.btnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(23, 22)
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.ToolTipText = " Edit"
        '
        'btnProperty
        '
        Me.btnProperty.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnProperty.Image = My.Resources.Resources.EditTableHS
        Me.btnProperty.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnProperty.Name = "btnProperty"
        Me.btnProperty.Size = New System.Drawing.Size(23, 22)
        Me.btnProperty.Text = "Property"
        Me.btnProperty.ToolTipText = "Property"
        '
        'btnGallery
        '
        Me.btnGallery.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnGallery.Image = My.Resources.Resources.books_stack
        Me.btnGallery.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGallery.Name = "btnGallery"
        Me.btnGallery.Size = New System.Drawing.Size(23, 22)
        Me.btnGallery.Text = "UseGallery"
        Me.btnGallery.ToolTipText = " UseGallery"
        Me.btnGallery.Visible = False
        '
        'btnMacroEditor
        '
        Me.btnMacroEditor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMacroEditor.Image = CType(resources.GetObject("btnMacroEditor.Image"), System.Drawing.Image)
        Me.btnMacroEditor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMacroEditor.Name = "btnMacroEditor"
        Me.btnMacroEditor.Size = New System.Drawing.Size(23, 22)
        Me.btnMacroEditor.Text = "MacroEditor"
        Me.btnMacroEditor.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator1.Visible = False
        '
        'btnLoad
        '
        Me.btnLoad.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLoad.Image = My.Resources.Resources.openHS
        Me.btnLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(23, 22)
        Me.btnLoad.Text = "Load"
        Me.btnLoad.ToolTipText = " Load"
        Me.btnLoad.Visible = False
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = My.Resources.Resources.saveHS
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Save"
        Me.btnSave.ToolTipText = " Save"
        Me.btnSave.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnCopy
        '
        Me.btnCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCopy.Image = My.Resources.Resources.CopyHS
        Me.btnCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(23, 22)
        Me.btnCopy.Text = "Copy"
        '
        'btnPaste
        '
        Me.btnPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPaste.Image = My.Resources.Resources.PasteHS
        Me.btnPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(23, 22)
        Me.btnPaste.Text = "Paste"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnClear
        '
        Me.btnClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClear.Image = My.Resources.Resources.Cancel
        Me.btnClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(23, 22)
        Me.btnClear.Text = "Clear"
        Me.btnClear.ToolTipText = " Clear"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cmenuLayout
        '
        Me.cmenuLayout.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenuEdit, Me.cmenuProperty, Me.cmenuGallery, Me.cmenuMacroEditor, Me.ToolStripSeparator5, Me.cmenuLoad, Me.cmenuSave, Me.ToolStripSeparator9, Me.cmenuCopy, Me.cmenuPaste, Me.ToolStripSeparator6, Me.cmenuClear})
        Me.cmenuLayout.Name = "cmenuTemplate"
        Me.cmenuLayout.Size = New System.Drawing.Size(153, 242)
        '
        'cmenuEdit
        '
        Me.cmenuEdit.Image = My.Resources.Resources.btnEdit
        Me.cmenuEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmenuEdit.Name = "cmenuEdit"
        Me.cmenuEdit.Size = New System.Drawing.Size(152, 22)
        Me.cmenuEdit.Text = "Edit"
        '
        'cmenuProperty
        '
        Me.cmenuProperty.Image = My.Resources.Resources.EditTableHS
        Me.cmenuProperty.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmenuProperty.Name = "cmenuProperty"
        Me.cmenuProperty.Size = New System.Drawing.Size(152, 22)
        Me.cmenuProperty.Text = "Property"
        '
        'cmenuGallery
        '
        Me.cmenuGallery.Image = My.Resources.Resources.books_stack
        Me.cmenuGallery.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmenuGallery.Name = "cmenuGallery"
        Me.cmenuGallery.Size = New System.Drawing.Size(152, 22)
        Me.cmenuGallery.Text = "Gallery"
        Me.cmenuGallery.Visible = False
        '
        'cmenuMacroEditor
        '
        Me.cmenuMacroEditor.Image = CType(resources.GetObject("cmenuMacroEditor.Image"), System.Drawing.Image)
        Me.cmenuMacroEditor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmenuMacroEditor.Name = "cmenuMacroEditor"
        Me.cmenuMacroEditor.Size = New System.Drawing.Size(152, 22)
        Me.cmenuMacroEditor.Text = "MacroEditor"
        Me.cmenuMacroEditor.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(149, 6)
        Me.ToolStripSeparator5.Visible = False
        '
        'cmenuLoad
        '
        Me.cmenuLoad.Image = My.Resources.Resources.openHS
        Me.cmenuLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmenuLoad.Name = "cmenuLoad"
        Me.cmenuLoad.Size = New System.Drawing.Size(152, 22)
        Me.cmenuLoad.Text = "Load"
        Me.cmenuLoad.Visible = False
        '
        'cmenuSave
        '
        Me.cmenuSave.Image = My.Resources.Resources.saveHS
        Me.cmenuSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmenuSave.Name = "cmenuSave"
        Me.cmenuSave.Size = New System.Drawing.Size(152, 22)
        Me.cmenuSave.Text = "Save"
        Me.cmenuSave.Visible = False
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(149, 6)
        '
        'cmenuCopy
        '
        Me.cmenuCopy.Image = My.Resources.Resources.CopyHS
        Me.cmenuCopy.Name = "cmenuCopy"
        Me.cmenuCopy.Size = New System.Drawing.Size(152, 22)
        Me.cmenuCopy.Text = "Copy"
        '
        'cmenuPaste
        '
        Me.cmenuPaste.Image = My.Resources.Resources.PasteHS
        Me.cmenuPaste.Name = "cmenuPaste"
        Me.cmenuPaste.Size = New System.Drawing.Size(152, 22)
        Me.cmenuPaste.Text = "Paste"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(149, 6)
        '
        'cmenuClear
        '
        Me.cmenuClear.Image = My.Resources.Resources.Cancel
        Me.cmenuClear.Name = "cmenuClear"
        Me.cmenuClear.Size = New System.Drawing.Size(152, 22)
        Me.cmenuClear.Text = "Clear"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.None
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = Nothing
        Me.btnClose.ImageEnabledOFF = Nothing
        Me.btnClose.ImageEnabledON = Nothing
        Me.btnClose.Location = New System.Drawing.Point(237, 221)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = True
        Me.btnClose.UnitNo = -1
        '
        'lstMain
        '
        Me.lstMain.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colTitle, Me.colGallery, Me.colMacroProgram, Me.colRUN, Me.colOutput})
        Me.lstMain.ContextMenuStrip = Me.cmenuLayout
        Me.lstMain.FullRowSelect = True
        Me.lstMain.GridLines = True
        Me.lstMain.Location = New System.Drawing.Point(0, 28)
        Me.lstMain.MultiSelect = False
        Me.lstMain.Name = "lstMain"
        Me.lstMain.Size = New System.Drawing.Size(324, 186)
        Me.lstMain.TabIndex = 12
        Me.lstMain.UseCompatibleStateImageBehavior = False
        Me.lstMain.View = System.Windows.Forms.View.Details
        '
        'colTitle
        '
        Me.colTitle.Text = "Title"
        Me.colTitle.Width = 140
        '
        'colGallery
        '
        Me.colGallery.Text = "Gallery"
        Me.colGallery.Width = 0
        '
        'colMacroProgram
        '
        Me.colMacroProgram.Text = "MacroProgram"
        Me.colMacroProgram.Width = 0
        '
        'colRUN
        '
        Me.colRUN.Text = "RUN"
        Me.colRUN.Width = 90
        '
        'colOutput
        '
        Me.colOutput.Text = "Output"
        Me.colOutput.Width = 90
        '
        'LayoutManagerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(324, 265)
        Me.Controls.Add(Me.lstMain)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 200)
        Me.Name = "LayoutManagerForm"
        Me.Text = "LayoutManagerForm"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.cmenuLayout.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGallery As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnProperty As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmenuLayout As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmenuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuLoad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuGallery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuProperty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmenuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstMain As System.Windows.Forms.ListView
    Friend WithEvents colTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents colGallery As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRUN As System.Windows.Forms.ColumnHeader
    Friend WithEvents colOutput As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents colMacroProgram As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmenuMacroEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMacroEditor As System.Windows.Forms.ToolStripButton
End Class
