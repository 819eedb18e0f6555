<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormLicense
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
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.rbIAccept = New System.Windows.Forms.RadioButton
        Me.rbIDontAccept = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(661, 488)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'rbIAccept
        '
        Me.rbIAccept.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbIAccept.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbIAccept.Location = New System.Drawing.Point(333, 494)
        Me.rbIAccept.Name = "rbIAccept"
        Me.rbIAccept.Size = New System.Drawing.Size(198, 25)
        Me.rbIAccept.TabIndex = 1
        Me.rbIAccept.Text = "I accept / Ich stimme zu"
        Me.rbIAccept.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbIAccept.UseVisualStyleBackColor = True
        '
        'rbIDontAccept
        '
        Me.rbIDontAccept.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbIDontAccept.Location = New System.Drawing.Point(129, 494)
        Me.rbIDontAccept.Name = "rbIDontAccept"
        Me.rbIDontAccept.Size = New System.Drawing.Size(198, 25)
        Me.rbIDontAccept.TabIndex = 2
        Me.rbIDontAccept.Text = "I do not accept / Ich stimme nicht zu"
        Me.rbIDontAccept.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbIDontAccept.UseVisualStyleBackColor = True
        '
        'FormLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(661, 526)
        Me.Controls.Add(Me.rbIDontAccept)
        Me.Controls.Add(Me.rbIAccept)
        Me.Controls.Add(Me.RichTextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormLicense"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Information"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rbIAccept As System.Windows.Forms.RadioButton
    Friend WithEvents rbIDontAccept As System.Windows.Forms.RadioButton
End Class
