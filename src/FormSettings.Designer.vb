<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        ComboBoxFontSize = New ComboBox()
        ComboBoxFontStyle = New ComboBox()
        ButtonChooseColor = New Button()
        ButtonSave = New Button()
        Label1 = New Label()
        LabelPreview = New Label()
        Label2 = New Label()
        SuspendLayout()
        ' 
        ' ComboBoxFontSize
        ' 
        ComboBoxFontSize.FormattingEnabled = True
        ComboBoxFontSize.Location = New Point(227, 214)
        ComboBoxFontSize.Name = "ComboBoxFontSize"
        ComboBoxFontSize.Size = New Size(121, 24)
        ComboBoxFontSize.TabIndex = 0
        ' 
        ' ComboBoxFontStyle
        ' 
        ComboBoxFontStyle.FormattingEnabled = True
        ComboBoxFontStyle.Location = New Point(449, 214)
        ComboBoxFontStyle.Name = "ComboBoxFontStyle"
        ComboBoxFontStyle.Size = New Size(121, 24)
        ComboBoxFontStyle.TabIndex = 1
        ' 
        ' ButtonChooseColor
        ' 
        ButtonChooseColor.AutoSize = True
        ButtonChooseColor.Location = New Point(227, 281)
        ButtonChooseColor.Name = "ButtonChooseColor"
        ButtonChooseColor.Size = New Size(99, 26)
        ButtonChooseColor.TabIndex = 2
        ButtonChooseColor.Text = "Choose Color"
        ButtonChooseColor.UseVisualStyleBackColor = True
        ' 
        ' ButtonSave
        ' 
        ButtonSave.AutoSize = True
        ButtonSave.Location = New Point(509, 281)
        ButtonSave.Name = "ButtonSave"
        ButtonSave.Size = New Size(61, 26)
        ButtonSave.TabIndex = 3
        ButtonSave.Text = "Save"
        ButtonSave.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(224, 195)
        Label1.Name = "Label1"
        Label1.Size = New Size(65, 16)
        Label1.TabIndex = 4
        Label1.Text = "Font Size:"
        ' 
        ' LabelPreview
        ' 
        LabelPreview.Location = New Point(12, 125)
        LabelPreview.Name = "LabelPreview"
        LabelPreview.Size = New Size(776, 25)
        LabelPreview.TabIndex = 5
        LabelPreview.Text = "Preview Label"
        LabelPreview.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(446, 195)
        Label2.Name = "Label2"
        Label2.Size = New Size(69, 16)
        Label2.TabIndex = 6
        Label2.Text = "Font Style:"
        ' 
        ' FormSettings
        ' 
        AutoScaleDimensions = New SizeF(8F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(Label2)
        Controls.Add(LabelPreview)
        Controls.Add(Label1)
        Controls.Add(ButtonSave)
        Controls.Add(ButtonChooseColor)
        Controls.Add(ComboBoxFontStyle)
        Controls.Add(ComboBoxFontSize)
        Name = "FormSettings"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Settings"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents ComboBoxFontSize As ComboBox
    Friend WithEvents ComboBoxFontStyle As ComboBox
    Friend WithEvents ButtonChooseColor As Button
    Friend WithEvents ButtonSave As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelPreview As Label
    Friend WithEvents Label2 As Label
End Class
