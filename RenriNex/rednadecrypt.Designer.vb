<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rednadecrypt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.InGarmezo = New System.Windows.Forms.TextBox()
        Me.OutGarmezo = New System.Windows.Forms.TextBox()
        Me.GarmezoBar = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'InGarmezo
        '
        Me.InGarmezo.Location = New System.Drawing.Point(12, 12)
        Me.InGarmezo.Multiline = True
        Me.InGarmezo.Name = "InGarmezo"
        Me.InGarmezo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.InGarmezo.Size = New System.Drawing.Size(400, 100)
        Me.InGarmezo.TabIndex = 0
        '
        'OutGarmezo
        '
        Me.OutGarmezo.Location = New System.Drawing.Point(12, 147)
        Me.OutGarmezo.Multiline = True
        Me.OutGarmezo.Name = "OutGarmezo"
        Me.OutGarmezo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OutGarmezo.Size = New System.Drawing.Size(400, 100)
        Me.OutGarmezo.TabIndex = 1
        '
        'GarmezoBar
        '
        Me.GarmezoBar.Location = New System.Drawing.Point(12, 118)
        Me.GarmezoBar.Name = "GarmezoBar"
        Me.GarmezoBar.Size = New System.Drawing.Size(400, 23)
        Me.GarmezoBar.TabIndex = 2
        Me.GarmezoBar.Visible = False
        '
        'rednadecrypt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 259)
        Me.Controls.Add(Me.GarmezoBar)
        Me.Controls.Add(Me.OutGarmezo)
        Me.Controls.Add(Me.InGarmezo)
        Me.Name = "rednadecrypt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RenriNex2: Auto Decrypteur"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents InGarmezo As System.Windows.Forms.TextBox
    Friend WithEvents OutGarmezo As System.Windows.Forms.TextBox
    Friend WithEvents GarmezoBar As System.Windows.Forms.ProgressBar
End Class
