<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.SkyrimButton = New System.Windows.Forms.Button()
        Me.Fallout4Button = New System.Windows.Forms.Button()
        Me.remember = New System.Windows.Forms.CheckBox()
        Me.Witcher3Button = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SkyrimButton
        '
        Me.SkyrimButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SkyrimButton.Image = My.Resources.Resources.Skyrim_Icon4
        Me.SkyrimButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SkyrimButton.Location = New System.Drawing.Point(10, 10)
        Me.SkyrimButton.Margin = New System.Windows.Forms.Padding(10)
        Me.SkyrimButton.Name = "SkyrimButton"
        Me.SkyrimButton.Size = New System.Drawing.Size(209, 61)
        Me.SkyrimButton.TabIndex = 0
        Me.SkyrimButton.Text = "Skyrim"
        Me.SkyrimButton.UseVisualStyleBackColor = True
        '
        'Fallout4Button
        '
        Me.Fallout4Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fallout4Button.Image = My.Resources.Resources.FO4_ICON
        Me.Fallout4Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fallout4Button.Location = New System.Drawing.Point(10, 81)
        Me.Fallout4Button.Margin = New System.Windows.Forms.Padding(10)
        Me.Fallout4Button.Name = "Fallout4Button"
        Me.Fallout4Button.Size = New System.Drawing.Size(209, 61)
        Me.Fallout4Button.TabIndex = 1
        Me.Fallout4Button.Text = "Fallout 4"
        Me.Fallout4Button.UseVisualStyleBackColor = True
        '
        'remember
        '
        Me.remember.AutoSize = True
        Me.remember.Cursor = System.Windows.Forms.Cursors.Hand
        Me.remember.Location = New System.Drawing.Point(76, 271)
        Me.remember.Margin = New System.Windows.Forms.Padding(5)
        Me.remember.Name = "remember"
        Me.remember.Size = New System.Drawing.Size(124, 17)
        Me.remember.TabIndex = 3
        Me.remember.Text = "Remember Selection"
        Me.remember.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.remember.UseVisualStyleBackColor = True
        '
        'Witcher3Button
        '
        Me.Witcher3Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Witcher3Button.Image = My.Resources.Resources.W3_ICON
        Me.Witcher3Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Witcher3Button.Location = New System.Drawing.Point(10, 152)
        Me.Witcher3Button.Margin = New System.Windows.Forms.Padding(10)
        Me.Witcher3Button.Name = "Witcher3Button"
        Me.Witcher3Button.Size = New System.Drawing.Size(209, 61)
        Me.Witcher3Button.TabIndex = 4
        Me.Witcher3Button.Text = "The Witcher 3"
        Me.Witcher3Button.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Witcher3Button)
        Me.Panel1.Controls.Add(Me.SkyrimButton)
        Me.Panel1.Controls.Add(Me.Fallout4Button)
        Me.Panel1.Location = New System.Drawing.Point(17, 30)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(233, 227)
        Me.Panel1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Select the game you want to manage:"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 303)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.remember)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Game Selection"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SkyrimButton As System.Windows.Forms.Button
    Friend WithEvents Fallout4Button As System.Windows.Forms.Button
    Friend WithEvents remember As System.Windows.Forms.CheckBox
    Friend WithEvents Witcher3Button As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
