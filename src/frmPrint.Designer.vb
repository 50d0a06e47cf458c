<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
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
        Me.chkIPList = New System.Windows.Forms.CheckBox()
        Me.chkZoneList = New System.Windows.Forms.CheckBox()
        Me.chkErrorLog = New System.Windows.Forms.CheckBox()
        Me.chkSensorInfo = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkIPList
        '
        Me.chkIPList.AutoSize = True
        Me.chkIPList.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIPList.Location = New System.Drawing.Point(33, 32)
        Me.chkIPList.Name = "chkIPList"
        Me.chkIPList.Size = New System.Drawing.Size(121, 21)
        Me.chkIPList.TabIndex = 0
        Me.chkIPList.Text = "IP Address List"
        Me.chkIPList.UseVisualStyleBackColor = True
        '
        'chkZoneList
        '
        Me.chkZoneList.AutoSize = True
        Me.chkZoneList.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkZoneList.Location = New System.Drawing.Point(33, 58)
        Me.chkZoneList.Name = "chkZoneList"
        Me.chkZoneList.Size = New System.Drawing.Size(86, 21)
        Me.chkZoneList.TabIndex = 1
        Me.chkZoneList.Text = "Zone List"
        Me.chkZoneList.UseVisualStyleBackColor = True
        '
        'chkErrorLog
        '
        Me.chkErrorLog.AutoSize = True
        Me.chkErrorLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkErrorLog.Location = New System.Drawing.Point(33, 84)
        Me.chkErrorLog.Name = "chkErrorLog"
        Me.chkErrorLog.Size = New System.Drawing.Size(87, 21)
        Me.chkErrorLog.TabIndex = 2
        Me.chkErrorLog.Text = "Error Log"
        Me.chkErrorLog.UseVisualStyleBackColor = True
        '
        'chkSensorInfo
        '
        Me.chkSensorInfo.AutoSize = True
        Me.chkSensorInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSensorInfo.Location = New System.Drawing.Point(33, 110)
        Me.chkSensorInfo.Name = "chkSensorInfo"
        Me.chkSensorInfo.Size = New System.Drawing.Size(190, 21)
        Me.chkSensorInfo.TabIndex = 3
        Me.chkSensorInfo.Text = "Wheel Sensor Information"
        Me.chkSensorInfo.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(33, 164)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "Print.."
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(114, 164)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(239, 199)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.chkSensorInfo)
        Me.Controls.Add(Me.chkErrorLog)
        Me.Controls.Add(Me.chkZoneList)
        Me.Controls.Add(Me.chkIPList)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrint"
        Me.ShowIcon = False
        Me.Text = "Print Selection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkIPList As System.Windows.Forms.CheckBox
    Friend WithEvents chkZoneList As System.Windows.Forms.CheckBox
    Friend WithEvents chkErrorLog As System.Windows.Forms.CheckBox
    Friend WithEvents chkSensorInfo As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
