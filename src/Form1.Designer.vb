<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Picturebox1 = New System.Windows.Forms.PictureBox()
        Me.szrTextBox = New System.Windows.Forms.TextBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        CType(Me.Picturebox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picturebox1
        '
        Me.Picturebox1.Location = New System.Drawing.Point(0, 0)
        Me.Picturebox1.Name = "Picturebox1"
        Me.Picturebox1.Size = New System.Drawing.Size(0, 0)
        Me.Picturebox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picturebox1.TabIndex = 0
        Me.Picturebox1.TabStop = False
        '
        'szrTextBox
        '
        Me.szrTextBox.Location = New System.Drawing.Point(12, 12)
        Me.szrTextBox.Name = "szrTextBox"
        Me.szrTextBox.Size = New System.Drawing.Size(25, 20)
        Me.szrTextBox.TabIndex = 1
        Me.szrTextBox.TabStop = False
        Me.szrTextBox.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(544, 56)
        Me.WebBrowser1.TabIndex = 2
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 56)
        Me.DoubleBuffered = True
        Me.Controls.Add(Me.Picturebox1)
        Me.Controls.Add(Me.szrTextBox)
        Me.Controls.Add(Me.WebBrowser1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.Text = "SnapshotMagic"
        CType(Me.Picturebox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picturebox1 As System.Windows.Forms.PictureBox
    Friend WithEvents szrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser

End Class
