<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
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
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents specifyXMLFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents specifyXSLTFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents specifyOutputFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.specifyOutputFile = New System.Windows.Forms.SaveFileDialog
        Me.specifyXMLFile = New System.Windows.Forms.OpenFileDialog
        Me.specifyXSLTFile = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(8, 16)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(320, 56)
        Me.label1.TabIndex = 1
        Me.label1.Text = "This application will transform a specified XML document using a specified XSLT f" & _
            "ile, sending the output to a specified file.  Once you click the Begin button yo" & _
            "u will be prompted to select the XML file, then the XSLT file, and finally the o" & _
            "utput location."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(88, 80)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(160, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Begin"
        '
        'specifyOutputFile
        '
        Me.specifyOutputFile.FileName = "doc1"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(336, 109)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button1, Me.label1})
        Me.Name = "Form1"
        Me.Text = "Transform XML"
        Me.ResumeLayout(False)

    End Sub

End Class
