<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HostForm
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
        Me.LRMeter = New Privitra.LRMeters.LRMeterControl()
        Me.SuspendLayout()
        '
        'LRMeter
        '
        Me.LRMeter.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.LRMeter.BackColor = System.Drawing.Color.Transparent
        Me.LRMeter.BassStream = 0
        Me.LRMeter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LRMeter.Location = New System.Drawing.Point(0, 0)
        Me.LRMeter.Margin = New System.Windows.Forms.Padding(0)
        Me.LRMeter.MeterEnabled = False
        Me.LRMeter.Name = "LRMeter"
        Me.LRMeter.RefreshInterval = 30
        Me.LRMeter.Size = New System.Drawing.Size(284, 262)
        Me.LRMeter.TabIndex = 0
        '
        'HostForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.LRMeter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "HostForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LRMeter As Privitra.LRMeters.LRMeterControl
End Class
