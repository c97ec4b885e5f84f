<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form1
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
      Me.getBtn = New System.Windows.Forms.Button
      Me.imgLbl = New System.Windows.Forms.Label
      Me.imageTxt = New System.Windows.Forms.TextBox
      Me.saveFD = New System.Windows.Forms.SaveFileDialog
      Me.openFD = New System.Windows.Forms.OpenFileDialog
      Me.imageBrowseBtn = New System.Windows.Forms.Button
      Me.progBar = New System.Windows.Forms.ProgressBar
      Me.percentTxt = New System.Windows.Forms.Label
      Me.saveTxt = New System.Windows.Forms.TextBox
      Me.Label1 = New System.Windows.Forms.Label
      Me.saveBrowseBtn = New System.Windows.Forms.Button
      Me.SuspendLayout()
      '
      'getBtn
      '
      Me.getBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.getBtn.Location = New System.Drawing.Point(282, 112)
      Me.getBtn.Name = "getBtn"
      Me.getBtn.Size = New System.Drawing.Size(166, 33)
      Me.getBtn.TabIndex = 6
      Me.getBtn.Text = "Write to file"
      Me.getBtn.UseVisualStyleBackColor = True
      '
      'imgLbl
      '
      Me.imgLbl.AutoSize = True
      Me.imgLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.imgLbl.Location = New System.Drawing.Point(26, 23)
      Me.imgLbl.Name = "imgLbl"
      Me.imgLbl.Size = New System.Drawing.Size(137, 24)
      Me.imgLbl.TabIndex = 0
      Me.imgLbl.Text = "Image location:"
      '
      'imageTxt
      '
      Me.imageTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.imageTxt.Location = New System.Drawing.Point(190, 23)
      Me.imageTxt.Name = "imageTxt"
      Me.imageTxt.Size = New System.Drawing.Size(317, 26)
      Me.imageTxt.TabIndex = 1
      '
      'openFD
      '
      Me.openFD.FileName = "OpenFileDialog1"
      '
      'imageBrowseBtn
      '
      Me.imageBrowseBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.imageBrowseBtn.Location = New System.Drawing.Point(570, 23)
      Me.imageBrowseBtn.Name = "imageBrowseBtn"
      Me.imageBrowseBtn.Size = New System.Drawing.Size(139, 33)
      Me.imageBrowseBtn.TabIndex = 7
      Me.imageBrowseBtn.Text = "Browse"
      Me.imageBrowseBtn.UseVisualStyleBackColor = True
      '
      'progBar
      '
      Me.progBar.Location = New System.Drawing.Point(30, 151)
      Me.progBar.Name = "progBar"
      Me.progBar.Size = New System.Drawing.Size(679, 23)
      Me.progBar.Step = 20
      Me.progBar.TabIndex = 8
      '
      'percentTxt
      '
      Me.percentTxt.AutoSize = True
      Me.percentTxt.BackColor = System.Drawing.Color.Transparent
      Me.percentTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.percentTxt.Location = New System.Drawing.Point(350, 186)
      Me.percentTxt.Name = "percentTxt"
      Me.percentTxt.Size = New System.Drawing.Size(35, 24)
      Me.percentTxt.TabIndex = 9
      Me.percentTxt.Text = "0%"
      '
      'saveTxt
      '
      Me.saveTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.saveTxt.Location = New System.Drawing.Point(190, 80)
      Me.saveTxt.Name = "saveTxt"
      Me.saveTxt.Size = New System.Drawing.Size(317, 26)
      Me.saveTxt.TabIndex = 10
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.Location = New System.Drawing.Point(26, 82)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(113, 24)
      Me.Label1.TabIndex = 11
      Me.Label1.Text = "Save File to:"
      '
      'saveBrowseBtn
      '
      Me.saveBrowseBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.saveBrowseBtn.Location = New System.Drawing.Point(570, 73)
      Me.saveBrowseBtn.Name = "saveBrowseBtn"
      Me.saveBrowseBtn.Size = New System.Drawing.Size(139, 33)
      Me.saveBrowseBtn.TabIndex = 12
      Me.saveBrowseBtn.Text = "Browse"
      Me.saveBrowseBtn.UseVisualStyleBackColor = True
      '
      'form1
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.LightSteelBlue
      Me.ClientSize = New System.Drawing.Size(750, 240)
      Me.Controls.Add(Me.saveBrowseBtn)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.saveTxt)
      Me.Controls.Add(Me.percentTxt)
      Me.Controls.Add(Me.progBar)
      Me.Controls.Add(Me.imageBrowseBtn)
      Me.Controls.Add(Me.imageTxt)
      Me.Controls.Add(Me.imgLbl)
      Me.Controls.Add(Me.getBtn)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Name = "form1"
      Me.Text = "Get rgb values from an image"
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents getBtn As System.Windows.Forms.Button
   Friend WithEvents imgLbl As System.Windows.Forms.Label
   Friend WithEvents imageTxt As System.Windows.Forms.TextBox
   Friend WithEvents saveFD As System.Windows.Forms.SaveFileDialog
   Friend WithEvents openFD As System.Windows.Forms.OpenFileDialog
   Friend WithEvents imageBrowseBtn As System.Windows.Forms.Button
   Friend WithEvents progBar As System.Windows.Forms.ProgressBar
   Friend WithEvents percentTxt As System.Windows.Forms.Label
   Friend WithEvents saveTxt As System.Windows.Forms.TextBox
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents saveBrowseBtn As System.Windows.Forms.Button

End Class
