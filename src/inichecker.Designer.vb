<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inichecker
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(inichecker))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bFloatPointRenderTargetValue = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.treeshadowsvalue = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LandShadowsValue = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.grassshadowsvalue = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.IniDirButton = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.INItb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AACB = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.AFCB = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.FXAAvalue = New System.Windows.Forms.Label()
        Me.drawshadowsvalue = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "bFloatPointRenderTarget ="
        '
        'bFloatPointRenderTargetValue
        '
        Me.bFloatPointRenderTargetValue.AutoSize = True
        Me.bFloatPointRenderTargetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bFloatPointRenderTargetValue.Location = New System.Drawing.Point(172, 74)
        Me.bFloatPointRenderTargetValue.Name = "bFloatPointRenderTargetValue"
        Me.bFloatPointRenderTargetValue.Size = New System.Drawing.Size(14, 13)
        Me.bFloatPointRenderTargetValue.TabIndex = 46
        Me.bFloatPointRenderTargetValue.Text = "?"
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(191, 94)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(37, 21)
        Me.Button2.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.Button2, "Changes the adjacent value from 0 to 1, or vice-versa")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(191, 70)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(37, 21)
        Me.Button1.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.Button1, "Changes the adjacent value from 0 to 1, or vice-versa")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'treeshadowsvalue
        '
        Me.treeshadowsvalue.AutoSize = True
        Me.treeshadowsvalue.Location = New System.Drawing.Point(172, 98)
        Me.treeshadowsvalue.Name = "treeshadowsvalue"
        Me.treeshadowsvalue.Size = New System.Drawing.Size(13, 13)
        Me.treeshadowsvalue.TabIndex = 50
        Me.treeshadowsvalue.Text = "?"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(34, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 13)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "bTreesReceiveShadows  ="
        '
        'LandShadowsValue
        '
        Me.LandShadowsValue.AutoSize = True
        Me.LandShadowsValue.Location = New System.Drawing.Point(172, 122)
        Me.LandShadowsValue.Name = "LandShadowsValue"
        Me.LandShadowsValue.Size = New System.Drawing.Size(13, 13)
        Me.LandShadowsValue.TabIndex = 55
        Me.LandShadowsValue.Text = "?"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(52, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 13)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "bDrawLandShadows  ="
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Location = New System.Drawing.Point(191, 118)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(37, 21)
        Me.Button3.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.Button3, "Changes the adjacent value from 0 to 1, or vice-versa")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'grassshadowsvalue
        '
        Me.grassshadowsvalue.AutoSize = True
        Me.grassshadowsvalue.Location = New System.Drawing.Point(172, 146)
        Me.grassshadowsvalue.Name = "grassshadowsvalue"
        Me.grassshadowsvalue.Size = New System.Drawing.Size(13, 13)
        Me.grassshadowsvalue.TabIndex = 59
        Me.grassshadowsvalue.Text = "?"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(60, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "bShadowsOnGrass  ="
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Location = New System.Drawing.Point(191, 142)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(37, 21)
        Me.Button4.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.Button4, "Changes the adjacent value from 0 to 1, or vice-versa")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Location = New System.Drawing.Point(191, 190)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(37, 21)
        Me.Button5.TabIndex = 72
        Me.ToolTip1.SetToolTip(Me.Button5, "Changes the adjacent value from 0 to 1, or vice-versa")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Location = New System.Drawing.Point(191, 166)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(37, 21)
        Me.Button6.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.Button6, "Changes the adjacent value from 0 to 1, or vice-versa")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'IniDirButton
        '
        Me.IniDirButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IniDirButton.Location = New System.Drawing.Point(204, 42)
        Me.IniDirButton.Name = "IniDirButton"
        Me.IniDirButton.Size = New System.Drawing.Size(24, 20)
        Me.IniDirButton.TabIndex = 77
        Me.IniDirButton.Text = "..."
        Me.ToolTip1.SetToolTip(Me.IniDirButton, "Select your Skyrim directory using this button")
        Me.IniDirButton.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(239, 43)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "SkyrimPrefs.ini  Settings"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'INItb
        '
        Me.INItb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.INItb.Location = New System.Drawing.Point(11, 42)
        Me.INItb.Name = "INItb"
        Me.INItb.Size = New System.Drawing.Size(187, 20)
        Me.INItb.TabIndex = 61
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(113, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "Antialiasing  ="
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AACB
        '
        Me.AACB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AACB.FormattingEnabled = True
        Me.AACB.Items.AddRange(New Object() {"0", "2", "4", "8"})
        Me.AACB.Location = New System.Drawing.Point(191, 221)
        Me.AACB.Name = "AACB"
        Me.AACB.Size = New System.Drawing.Size(37, 21)
        Me.AACB.TabIndex = 65
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(75, 248)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Anisotropic Filtering  ="
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AFCB
        '
        Me.AFCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AFCB.FormattingEnabled = True
        Me.AFCB.Items.AddRange(New Object() {"0", "2", "4", "8", "12", "16"})
        Me.AFCB.Location = New System.Drawing.Point(191, 245)
        Me.AFCB.Name = "AFCB"
        Me.AFCB.Size = New System.Drawing.Size(37, 21)
        Me.AFCB.TabIndex = 68
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(79, 194)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 13)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "bFXAAEnabled  ="
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FXAAvalue
        '
        Me.FXAAvalue.AutoSize = True
        Me.FXAAvalue.Location = New System.Drawing.Point(172, 194)
        Me.FXAAvalue.Name = "FXAAvalue"
        Me.FXAAvalue.Size = New System.Drawing.Size(13, 13)
        Me.FXAAvalue.TabIndex = 70
        Me.FXAAvalue.Text = "?"
        '
        'drawshadowsvalue
        '
        Me.drawshadowsvalue.AutoSize = True
        Me.drawshadowsvalue.Location = New System.Drawing.Point(172, 170)
        Me.drawshadowsvalue.Name = "drawshadowsvalue"
        Me.drawshadowsvalue.Size = New System.Drawing.Size(13, 13)
        Me.drawshadowsvalue.TabIndex = 76
        Me.drawshadowsvalue.Text = "?"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(76, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "bDrawShadows  ="
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "SkyrimPrefs.ini"
        '
        'inichecker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(238, 276)
        Me.Controls.Add(Me.IniDirButton)
        Me.Controls.Add(Me.drawshadowsvalue)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.FXAAvalue)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.AFCB)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.AACB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.INItb)
        Me.Controls.Add(Me.grassshadowsvalue)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.LandShadowsValue)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.treeshadowsvalue)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.bFloatPointRenderTargetValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "inichecker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SkyrimPrefs.ini"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bFloatPointRenderTargetValue As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents treeshadowsvalue As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LandShadowsValue As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents grassshadowsvalue As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents INItb As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents AACB As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents AFCB As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents FXAAvalue As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents drawshadowsvalue As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents IniDirButton As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
