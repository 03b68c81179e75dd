Partial Class FormL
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
    Friend WithEvents LicenseTextBox As System.Windows.Forms.RichTextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LicenseTextBox = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'LicenseTextBox
        '
        Me.LicenseTextBox.AutoSize = True
        Me.LicenseTextBox.Location = New System.Drawing.Point(0, 0)
        Me.LicenseTextBox.Name = "LicenseTextBox"
        Me.LicenseTextBox.ReadOnly = True
        Me.LicenseTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.LicenseTextBox.Size = New System.Drawing.Size(496, 544)
        Me.LicenseTextBox.TabIndex = 0
        Me.LicenseTextBox.Text = "LICENSE"
        '
        'FormL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(496, 548)
        Me.Controls.Add(Me.LicenseTextBox)
        Me.Name = "FormL"
        Me.Text = "LICENSE"
        Me.ResumeLayout(False)

    End Sub

End Class
