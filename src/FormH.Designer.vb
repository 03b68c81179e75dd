Partial Class FormH
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents HelpBox As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.HelpBox = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'HelpBox
        '
        Me.HelpBox.BackColor = System.Drawing.SystemColors.Window
        Me.HelpBox.Location = New System.Drawing.Point(0, 0)
        Me.HelpBox.Multiline = True
        Me.HelpBox.Name = "HelpBox"
        Me.HelpBox.ReadOnly = True
        Me.HelpBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpBox.Size = New System.Drawing.Size(584, 552)
        Me.HelpBox.TabIndex = 0
        Me.HelpBox.Text = "Help"
        '
        'FormH
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(584, 548)
        Me.Controls.Add(Me.HelpBox)
        Me.Name = "FormH"
        Me.Text = "HELP"
        Me.ResumeLayout(False)

    End Sub

End Class
