<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpForm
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
        Me.Close = New System.Windows.Forms.Button()
        Me.helpHTML = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'Close
        '
        Me.Close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close.Location = New System.Drawing.Point(335, 396)
        Me.Close.Name = "Close"
        Me.Close.Size = New System.Drawing.Size(74, 23)
        Me.Close.TabIndex = 1
        Me.Close.Text = "Close"
        Me.Close.UseVisualStyleBackColor = True
        '
        'helpHTML
        '
        Me.helpHTML.Location = New System.Drawing.Point(4, 1)
        Me.helpHTML.MinimumSize = New System.Drawing.Size(20, 20)
        Me.helpHTML.Name = "helpHTML"
        Me.helpHTML.Size = New System.Drawing.Size(721, 389)
        Me.helpHTML.TabIndex = 2
        '
        'HelpForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.Close
        Me.ClientSize = New System.Drawing.Size(729, 427)
        Me.Controls.Add(Me.helpHTML)
        Me.Controls.Add(Me.Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "HelpForm"
        Me.ShowInTaskbar = False
        Me.Text = "Information:"
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Close As System.Windows.Forms.Button
    Friend WithEvents helpHTML As System.Windows.Forms.WebBrowser

End Class
