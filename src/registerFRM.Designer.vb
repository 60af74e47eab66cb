<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegisterFrm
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegisterFrm))
      Me.GroupBox1 = New System.Windows.Forms.GroupBox()
      Me.RegisterButton = New System.Windows.Forms.Button()
      Me.EmailBox = New System.Windows.Forms.TextBox()
      Me.PaypalButton = New System.Windows.Forms.Button()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.Label1 = New System.Windows.Forms.Label()
      Me.GroupBox1.SuspendLayout()
      Me.SuspendLayout()
      '
      'GroupBox1
      '
      Me.GroupBox1.Controls.Add(Me.RegisterButton)
      Me.GroupBox1.Controls.Add(Me.EmailBox)
      Me.GroupBox1.Controls.Add(Me.PaypalButton)
      Me.GroupBox1.Controls.Add(Me.Label2)
      Me.GroupBox1.Controls.Add(Me.Label1)
      Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(453, 200)
      Me.GroupBox1.TabIndex = 0
      Me.GroupBox1.TabStop = False
      '
      'RegisterButton
      '
      Me.RegisterButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.RegisterButton.Image = ResourceAccess.document_edit
      Me.RegisterButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.RegisterButton.Location = New System.Drawing.Point(167, 151)
      Me.RegisterButton.Name = "RegisterButton"
      Me.RegisterButton.Size = New System.Drawing.Size(138, 35)
      Me.RegisterButton.TabIndex = 4
      Me.RegisterButton.Text = "Registreer"
      Me.RegisterButton.UseVisualStyleBackColor = True
      '
      'EmailBox
      '
      Me.EmailBox.Location = New System.Drawing.Point(130, 120)
      Me.EmailBox.Name = "EmailBox"
      Me.EmailBox.Size = New System.Drawing.Size(205, 20)
      Me.EmailBox.TabIndex = 3
      '
      'PaypalButton
      '
      Me.PaypalButton.Image = ResourceAccess.paypal
      Me.PaypalButton.Location = New System.Drawing.Point(167, 45)
      Me.PaypalButton.Name = "PaypalButton"
      Me.PaypalButton.Size = New System.Drawing.Size(138, 35)
      Me.PaypalButton.TabIndex = 1
      Me.PaypalButton.UseVisualStyleBackColor = True
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.Location = New System.Drawing.Point(43, 95)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(393, 13)
      Me.Label2.TabIndex = 2
      Me.Label2.Text = "Vul het Paypal emailadres in waarmee u de Software heeft aangeschaft en klik op o" & _
          "nderstaande knop:"
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Location = New System.Drawing.Point(80, 20)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(299, 13)
      Me.Label1.TabIndex = 0
      Me.Label1.Text = "Klik op onderstaande knop om de software aan te schaffen en"
      '
      'ReactivateForm
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(480, 226)
      Me.Controls.Add(Me.GroupBox1)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "ReactivateForm"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Registreer"
      Me.GroupBox1.ResumeLayout(False)
      Me.GroupBox1.PerformLayout()
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents RegisterButton As System.Windows.Forms.Button
   Friend WithEvents EmailBox As System.Windows.Forms.TextBox
   Friend WithEvents PaypalButton As System.Windows.Forms.Button
End Class
