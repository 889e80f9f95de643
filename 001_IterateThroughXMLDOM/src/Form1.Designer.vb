Partial Class Form1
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tvDOM = New System.Windows.Forms.TreeView
        Me.Button1 = New System.Windows.Forms.Button
        Me.openXMLFile = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'tvDOM
        '
        Me.tvDOM.ImageIndex = -1
        Me.tvDOM.Location = New System.Drawing.Point(0, 40)
        Me.tvDOM.Name = "tvDOM"
        Me.tvDOM.SelectedImageIndex = -1
        Me.tvDOM.Size = New System.Drawing.Size(392, 328)
        Me.tvDOM.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(120, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(160, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Load an XML File"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 373)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button1, Me.tvDOM})
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents openXMLFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tvDOM As System.Windows.Forms.TreeView
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
