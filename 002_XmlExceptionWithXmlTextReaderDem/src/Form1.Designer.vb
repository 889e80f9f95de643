Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	#Region " Windows Form Designer generated code "

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents btn As System.Windows.Forms.Button
	Friend WithEvents openXMLFile As System.Windows.Forms.OpenFileDialog

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.openXMLFile = New System.Windows.Forms.OpenFileDialog()
		Me.btn = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'btn
		'
		Me.btn.Location = New System.Drawing.Point(56, 16)
		Me.btn.Name = "btn"
		Me.btn.Size = New System.Drawing.Size(192, 32)
		Me.btn.TabIndex = 0
		Me.btn.Text = "Open an XML File"
		'
		'Form1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(292, 69)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btn})
		Me.Name = "Form1"
		Me.Text = "Form1"
		Me.ResumeLayout(False)

	End Sub

	#End Region

End Class
