<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckLocation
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
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.btnChangeLocation = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radFixed = New System.Windows.Forms.RadioButton()
        Me.radRoving = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.radDom = New System.Windows.Forms.RadioButton()
        Me.radDx = New System.Windows.Forms.RadioButton()
        Me.lblBandTimer = New System.Windows.Forms.Label()
        Me.lblBand = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(33, 12)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(145, 24)
        Me.btnAccept.TabIndex = 3
        Me.btnAccept.Text = "Accept Location"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'btnChangeLocation
        '
        Me.btnChangeLocation.Location = New System.Drawing.Point(33, 42)
        Me.btnChangeLocation.Name = "btnChangeLocation"
        Me.btnChangeLocation.Size = New System.Drawing.Size(145, 24)
        Me.btnChangeLocation.TabIndex = 4
        Me.btnChangeLocation.Text = "Change Location"
        Me.btnChangeLocation.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radFixed)
        Me.GroupBox1.Controls.Add(Me.radRoving)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(33, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(146, 41)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'radFixed
        '
        Me.radFixed.AutoSize = True
        Me.radFixed.Location = New System.Drawing.Point(5, 13)
        Me.radFixed.Name = "radFixed"
        Me.radFixed.Size = New System.Drawing.Size(53, 19)
        Me.radFixed.TabIndex = 0
        Me.radFixed.Text = "Fixed"
        Me.radFixed.UseVisualStyleBackColor = True
        '
        'radRoving
        '
        Me.radRoving.AutoSize = True
        Me.radRoving.Location = New System.Drawing.Point(72, 13)
        Me.radRoving.Name = "radRoving"
        Me.radRoving.Size = New System.Drawing.Size(66, 19)
        Me.radRoving.TabIndex = 1
        Me.radRoving.TabStop = True
        Me.radRoving.Text = "Roving"
        Me.radRoving.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radDom)
        Me.GroupBox2.Controls.Add(Me.radDx)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(33, 113)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(146, 40)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'radDom
        '
        Me.radDom.AutoSize = True
        Me.radDom.Location = New System.Drawing.Point(8, 12)
        Me.radDom.Name = "radDom"
        Me.radDom.Size = New System.Drawing.Size(49, 19)
        Me.radDom.TabIndex = 0
        Me.radDom.Text = "Dom"
        Me.radDom.UseVisualStyleBackColor = True
        '
        'radDx
        '
        Me.radDx.AutoSize = True
        Me.radDx.Location = New System.Drawing.Point(76, 12)
        Me.radDx.Name = "radDx"
        Me.radDx.Size = New System.Drawing.Size(40, 19)
        Me.radDx.TabIndex = 1
        Me.radDx.TabStop = True
        Me.radDx.Text = "Dx"
        Me.radDx.UseVisualStyleBackColor = True
        '
        'lblBandTimer
        '
        Me.lblBandTimer.AutoSize = True
        Me.lblBandTimer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBandTimer.Location = New System.Drawing.Point(134, 9)
        Me.lblBandTimer.Name = "lblBandTimer"
        Me.lblBandTimer.Size = New System.Drawing.Size(73, 15)
        Me.lblBandTimer.TabIndex = 39
        Me.lblBandTimer.Text = "000:00:00"
        '
        'lblBand
        '
        Me.lblBand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBand.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBand.ForeColor = System.Drawing.Color.Blue
        Me.lblBand.Location = New System.Drawing.Point(12, 9)
        Me.lblBand.Name = "lblBand"
        Me.lblBand.Size = New System.Drawing.Size(109, 130)
        Me.lblBand.TabIndex = 38
        Me.lblBand.Text = "10m"
        Me.lblBand.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCheckLocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(210, 140)
        Me.Controls.Add(Me.lblBandTimer)
        Me.Controls.Add(Me.lblBand)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnChangeLocation)
        Me.Controls.Add(Me.btnAccept)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmCheckLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = My.MySettings.Default.frmCheckLocation
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckLocation"
        Me.Text = "USACA Location - Fixed or Mobile"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents btnChangeLocation As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radFixed As System.Windows.Forms.RadioButton
    Friend WithEvents radRoving As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radDom As System.Windows.Forms.RadioButton
    Friend WithEvents radDx As System.Windows.Forms.RadioButton
    Friend WithEvents lblBandTimer As System.Windows.Forms.Label
    Friend WithEvents lblBand As System.Windows.Forms.Label
End Class
