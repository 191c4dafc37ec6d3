<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class temp_comp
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.lblFirst = New System.Windows.Forms.Label()
        Me.btnSecond = New System.Windows.Forms.Button()
        Me.lblSecond = New System.Windows.Forms.Label()
        Me.lblSlope = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 45)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Focus and record the first point. When the temperature has changed, refocus and record the second point."
        '
        'btnFirst
        '
        Me.btnFirst.Location = New System.Drawing.Point(12, 60)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(150, 23)
        Me.btnFirst.TabIndex = 1
        Me.btnFirst.Text = "Record first point"
        '
        'lblFirst
        '
        Me.lblFirst.Location = New System.Drawing.Point(170, 65)
        Me.lblFirst.Name = "lblFirst"
        Me.lblFirst.Size = New System.Drawing.Size(200, 18)
        Me.lblFirst.TabIndex = 2
        '
        'btnSecond
        '
        Me.btnSecond.Enabled = False
        Me.btnSecond.Location = New System.Drawing.Point(12, 90)
        Me.btnSecond.Name = "btnSecond"
        Me.btnSecond.Size = New System.Drawing.Size(150, 23)
        Me.btnSecond.TabIndex = 3
        Me.btnSecond.Text = "Record second point"
        '
        'lblSecond
        '
        Me.lblSecond.Location = New System.Drawing.Point(170, 95)
        Me.lblSecond.Name = "lblSecond"
        Me.lblSecond.Size = New System.Drawing.Size(200, 18)
        Me.lblSecond.TabIndex = 4
        '
        'lblSlope
        '
        Me.lblSlope.Location = New System.Drawing.Point(12, 125)
        Me.lblSlope.Name = "lblSlope"
        Me.lblSlope.Size = New System.Drawing.Size(360, 18)
        Me.lblSlope.TabIndex = 5
        Me.lblSlope.Text = "Slope: -- steps/deg"
        '
        'temp_comp
        '
        Me.ClientSize = New System.Drawing.Size(384, 155)
        Me.Controls.Add(Me.lblSlope)
        Me.Controls.Add(Me.lblSecond)
        Me.Controls.Add(Me.btnSecond)
        Me.Controls.Add(Me.lblFirst)
        Me.Controls.Add(Me.btnFirst)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "temp_comp"
        Me.Text = "Temp Comp Training"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents lblFirst As System.Windows.Forms.Label
    Friend WithEvents btnSecond As System.Windows.Forms.Button
    Friend WithEvents lblSecond As System.Windows.Forms.Label
    Friend WithEvents lblSlope As System.Windows.Forms.Label
End Class
