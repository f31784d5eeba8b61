<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NetworkDriveSetting
    Inherits FZ_PanDAForm.FZ_PanDAForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NetworkDriveSetting))
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.listFolder = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.btnRemoveFolder = New FZ_CustomControl.ImageButton
        Me.btnAddFolder = New FZ_CustomControl.ImageButton
        Me.btnEditFolder = New FZ_CustomControl.ImageButton
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.TriState
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(384, 301)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.TriState
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(286, 301)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 21
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'listFolder
        '
        Me.listFolder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listFolder.Columns.Add(Me.ColumnHeader1)
        Me.listFolder.Columns.Add(Me.ColumnHeader2)
        Me.listFolder.Columns.Add(Me.ColumnHeader3)
        Me.listFolder.FullRowSelect = True
        Me.listFolder.Location = New System.Drawing.Point(19, 21)
        Me.listFolder.Name = "listFolder"
        Me.listFolder.Size = New System.Drawing.Size(445, 205)
        Me.listFolder.TabIndex = 23
        Me.listFolder.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Share Name"
        Me.ColumnHeader1.Width = 84
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Share Folder"
        Me.ColumnHeader2.Width = 218
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "User Name"
        Me.ColumnHeader3.Width = 139
        '
        'btnRemoveFolder
        '
        Me.btnRemoveFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveFolder.BorderColor = System.Drawing.Color.Empty
        Me.btnRemoveFolder.ButtonStyle = FZ_CustomControl.ButtonStyle.TriState
        Me.btnRemoveFolder.DataIdent = ""
        Me.btnRemoveFolder.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnRemoveFolder.DropDownMenu = Nothing
        Me.btnRemoveFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnRemoveFolder.Icon = Nothing
        Me.btnRemoveFolder.IconDisabled = Nothing
        Me.btnRemoveFolder.ImageDisabled = CType(resources.GetObject("btnRemoveFolder.ImageDisabled"), System.Drawing.Image)
        Me.btnRemoveFolder.ImageEnabledOFF = CType(resources.GetObject("btnRemoveFolder.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnRemoveFolder.ImageEnabledON = CType(resources.GetObject("btnRemoveFolder.ImageEnabledON"), System.Drawing.Image)
        Me.btnRemoveFolder.Location = New System.Drawing.Point(286, 232)
        Me.btnRemoveFolder.Name = "btnRemoveFolder"
        Me.btnRemoveFolder.RefreshWindow = Nothing
        Me.btnRemoveFolder.Size = New System.Drawing.Size(80, 40)
        Me.btnRemoveFolder.StopChangeEvent = True
        Me.btnRemoveFolder.TabIndex = 24
        Me.btnRemoveFolder.Text = "Remove"
        Me.btnRemoveFolder.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRemoveFolder.TextIdent = ""
        Me.btnRemoveFolder.TransparentBackground = False
        Me.btnRemoveFolder.UnitNo = -1
        Me.btnRemoveFolder.Visible = False
        '
        'btnAddFolder
        '
        Me.btnAddFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddFolder.BorderColor = System.Drawing.Color.Empty
        Me.btnAddFolder.ButtonStyle = FZ_CustomControl.ButtonStyle.TriState
        Me.btnAddFolder.DataIdent = ""
        Me.btnAddFolder.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnAddFolder.DropDownMenu = Nothing
        Me.btnAddFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAddFolder.Icon = Nothing
        Me.btnAddFolder.IconDisabled = Nothing
        Me.btnAddFolder.ImageDisabled = CType(resources.GetObject("btnAddFolder.ImageDisabled"), System.Drawing.Image)
        Me.btnAddFolder.ImageEnabledOFF = CType(resources.GetObject("btnAddFolder.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnAddFolder.ImageEnabledON = CType(resources.GetObject("btnAddFolder.ImageEnabledON"), System.Drawing.Image)
        Me.btnAddFolder.Location = New System.Drawing.Point(186, 232)
        Me.btnAddFolder.Name = "btnAddFolder"
        Me.btnAddFolder.RefreshWindow = Nothing
        Me.btnAddFolder.Size = New System.Drawing.Size(80, 40)
        Me.btnAddFolder.StopChangeEvent = True
        Me.btnAddFolder.TabIndex = 25
        Me.btnAddFolder.Text = "Add"
        Me.btnAddFolder.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAddFolder.TextIdent = ""
        Me.btnAddFolder.TransparentBackground = False
        Me.btnAddFolder.UnitNo = -1
        Me.btnAddFolder.Visible = False
        '
        'btnEditFolder
        '
        Me.btnEditFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditFolder.BorderColor = System.Drawing.Color.Empty
        Me.btnEditFolder.ButtonStyle = FZ_CustomControl.ButtonStyle.TriState
        Me.btnEditFolder.DataIdent = ""
        Me.btnEditFolder.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnEditFolder.DropDownMenu = Nothing
        Me.btnEditFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnEditFolder.Icon = Nothing
        Me.btnEditFolder.IconDisabled = Nothing
        Me.btnEditFolder.ImageDisabled = CType(resources.GetObject("btnEditFolder.ImageDisabled"), System.Drawing.Image)
        Me.btnEditFolder.ImageEnabledOFF = CType(resources.GetObject("btnEditFolder.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnEditFolder.ImageEnabledON = CType(resources.GetObject("btnEditFolder.ImageEnabledON"), System.Drawing.Image)
        Me.btnEditFolder.Location = New System.Drawing.Point(384, 232)
        Me.btnEditFolder.Name = "btnEditFolder"
        Me.btnEditFolder.RefreshWindow = Nothing
        Me.btnEditFolder.Size = New System.Drawing.Size(80, 40)
        Me.btnEditFolder.StopChangeEvent = True
        Me.btnEditFolder.TabIndex = 26
        Me.btnEditFolder.Text = "Edit"
        Me.btnEditFolder.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEditFolder.TextIdent = ""
        Me.btnEditFolder.TransparentBackground = False
        Me.btnEditFolder.UnitNo = -1
        '
        'NetworkDriveSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(484, 355)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnEditFolder)
        Me.Controls.Add(Me.btnAddFolder)
        Me.Controls.Add(Me.btnRemoveFolder)
        Me.Controls.Add(Me.listFolder)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "NetworkDriveSetting"
        Me.Text = "NetworkDriveSetting"
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region " Windows フォーム デザイナで使用されます。"
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents listFolder As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRemoveFolder As FZ_CustomControl.ImageButton
    Friend WithEvents btnAddFolder As FZ_CustomControl.ImageButton
    Friend WithEvents btnEditFolder As FZ_CustomControl.ImageButton

#End Region

End Class
