<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NetworkSettingForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblIPAddress = New System.Windows.Forms.Label
        Me.lblSubnetMask = New System.Windows.Forms.Label
        Me.lblDefaultGateway = New System.Windows.Forms.Label
        Me.txtIpAddress = New IpAddressControl
        Me.txtSubnetMask = New IpAddressControl
        Me.txtDefaultGateway = New IpAddressControl
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = True
        Me.lblIPAddress.Location = New System.Drawing.Point(24, 26)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(62, 12)
        Me.lblIPAddress.TabIndex = 0
        Me.lblIPAddress.Text = "IP Address :"
        '
        'txtIpAddress
        '
        Me.txtIpAddress.Location = New System.Drawing.Point(140, 16)
        Me.txtIpAddress.Name = "txtIpAddress"
        Me.txtIpAddress.Size = New System.Drawing.Size(202, 32)
        Me.txtIpAddress.TabIndex = 1
        '
        'lblSubnetMask
        '
        Me.lblSubnetMask.AutoSize = True
        Me.lblSubnetMask.Location = New System.Drawing.Point(24, 66)
        Me.lblSubnetMask.Name = "lblSubnetMask"
        Me.lblSubnetMask.Size = New System.Drawing.Size(74, 12)
        Me.lblSubnetMask.TabIndex = 2
        Me.lblSubnetMask.Text = "Subnet Mask :"
        '
        'txtSubnetMask
        '
        Me.txtSubnetMask.Location = New System.Drawing.Point(140, 56)
        Me.txtSubnetMask.Name = "txtSubnetMask"
        Me.txtSubnetMask.Size = New System.Drawing.Size(202, 32)
        Me.txtSubnetMask.TabIndex = 3
        '
        'lblDefaultGateway
        '
        Me.lblDefaultGateway.AutoSize = True
        Me.lblDefaultGateway.Location = New System.Drawing.Point(24, 106)
        Me.lblDefaultGateway.Name = "lblDefaultGateway"
        Me.lblDefaultGateway.Size = New System.Drawing.Size(96, 12)
        Me.lblDefaultGateway.TabIndex = 4
        Me.lblDefaultGateway.Text = "Default Gateway :"
        '
        'txtDefaultGateway
        '
        Me.txtDefaultGateway.Location = New System.Drawing.Point(140, 96)
        Me.txtDefaultGateway.Name = "txtDefaultGateway"
        Me.txtDefaultGateway.Size = New System.Drawing.Size(202, 32)
        Me.txtDefaultGateway.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(79, 146)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 32)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(202, 146)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(94, 32)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'NetworkSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 192)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDefaultGateway)
        Me.Controls.Add(Me.lblDefaultGateway)
        Me.Controls.Add(Me.txtSubnetMask)
        Me.Controls.Add(Me.lblSubnetMask)
        Me.Controls.Add(Me.txtIpAddress)
        Me.Controls.Add(Me.lblIPAddress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NetworkSettingForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Network Setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblIPAddress As System.Windows.Forms.Label
    Friend WithEvents lblSubnetMask As System.Windows.Forms.Label
    Friend WithEvents lblDefaultGateway As System.Windows.Forms.Label
    Friend WithEvents txtIpAddress As IpAddressControl
    Friend WithEvents txtSubnetMask As IpAddressControl
    Friend WithEvents txtDefaultGateway As IpAddressControl
End Class
