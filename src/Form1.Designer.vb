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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonAddQuote = New System.Windows.Forms.Button()
        Me.ButtonEditQuote = New System.Windows.Forms.Button()
        Me.ButtonDeleteQuote = New System.Windows.Forms.Button()
        Me.ButtonRandomQuote = New System.Windows.Forms.Button()
        Me.ButtonSettings = New System.Windows.Forms.Button()
        Me.ButtonSaveQuotes = New System.Windows.Forms.Button()
        Me.ButtonSearch = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.TextBoxSearch = New System.Windows.Forms.TextBox()
        Me.RichTextBoxResults = New System.Windows.Forms.RichTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Font = New System.Drawing.Font("Consolas", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(544, 313)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "New"
        Me.ToolTip1.SetToolTip(Me.Button1, "Create a new list of quotes for every day of the year")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 24)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 24)
        Me.Label2.TabIndex = 3
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonAddQuote
        '
        Me.ButtonAddQuote.AutoSize = True
        Me.ButtonAddQuote.Font = New System.Drawing.Font("Consolas", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAddQuote.Location = New System.Drawing.Point(140, 313)
        Me.ButtonAddQuote.Name = "ButtonAddQuote"
        Me.ButtonAddQuote.Size = New System.Drawing.Size(59, 25)
        Me.ButtonAddQuote.TabIndex = 4
        Me.ButtonAddQuote.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.ButtonAddQuote, "Add quotes to the user list")
        Me.ButtonAddQuote.UseVisualStyleBackColor = True
        '
        'ButtonEditQuote
        '
        Me.ButtonEditQuote.AutoSize = True
        Me.ButtonEditQuote.Font = New System.Drawing.Font("Consolas", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEditQuote.Location = New System.Drawing.Point(205, 313)
        Me.ButtonEditQuote.Name = "ButtonEditQuote"
        Me.ButtonEditQuote.Size = New System.Drawing.Size(59, 25)
        Me.ButtonEditQuote.TabIndex = 5
        Me.ButtonEditQuote.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.ButtonEditQuote, "Add quotes to the user list")
        Me.ButtonEditQuote.UseVisualStyleBackColor = True
        '
        'ButtonDeleteQuote
        '
        Me.ButtonDeleteQuote.AutoSize = True
        Me.ButtonDeleteQuote.Font = New System.Drawing.Font("Consolas", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeleteQuote.Location = New System.Drawing.Point(270, 313)
        Me.ButtonDeleteQuote.Name = "ButtonDeleteQuote"
        Me.ButtonDeleteQuote.Size = New System.Drawing.Size(59, 25)
        Me.ButtonDeleteQuote.TabIndex = 6
        Me.ButtonDeleteQuote.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.ButtonDeleteQuote, "Add quotes to the user list")
        Me.ButtonDeleteQuote.UseVisualStyleBackColor = True
        '
        'ButtonRandomQuote
        '
        Me.ButtonRandomQuote.AutoSize = True
        Me.ButtonRandomQuote.Font = New System.Drawing.Font("Consolas", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRandomQuote.Location = New System.Drawing.Point(335, 313)
        Me.ButtonRandomQuote.Name = "ButtonRandomQuote"
        Me.ButtonRandomQuote.Size = New System.Drawing.Size(59, 25)
        Me.ButtonRandomQuote.TabIndex = 7
        Me.ButtonRandomQuote.Text = "Random"
        Me.ToolTip1.SetToolTip(Me.ButtonRandomQuote, "Add quotes to the user list")
        Me.ButtonRandomQuote.UseVisualStyleBackColor = True
        '
        'ButtonSettings
        '
        Me.ButtonSettings.AutoSize = True
        Me.ButtonSettings.Font = New System.Drawing.Font("Consolas", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSettings.Location = New System.Drawing.Point(400, 313)
        Me.ButtonSettings.Name = "ButtonSettings"
        Me.ButtonSettings.Size = New System.Drawing.Size(73, 25)
        Me.ButtonSettings.TabIndex = 8
        Me.ButtonSettings.Text = "Settings"
        Me.ToolTip1.SetToolTip(Me.ButtonSettings, "Add quotes to the user list")
        Me.ButtonSettings.UseVisualStyleBackColor = True
        '
        'ButtonSaveQuotes
        '
        Me.ButtonSaveQuotes.AutoSize = True
        Me.ButtonSaveQuotes.Font = New System.Drawing.Font("Consolas", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSaveQuotes.Location = New System.Drawing.Point(479, 313)
        Me.ButtonSaveQuotes.Name = "ButtonSaveQuotes"
        Me.ButtonSaveQuotes.Size = New System.Drawing.Size(59, 25)
        Me.ButtonSaveQuotes.TabIndex = 9
        Me.ButtonSaveQuotes.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.ButtonSaveQuotes, "Add quotes to the user list")
        Me.ButtonSaveQuotes.UseVisualStyleBackColor = True
        '
        'ButtonSearch
        '
        Me.ButtonSearch.AutoSize = True
        Me.ButtonSearch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonSearch.Font = New System.Drawing.Font("Consolas", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSearch.Location = New System.Drawing.Point(13, 408)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(59, 25)
        Me.ButtonSearch.TabIndex = 11
        Me.ButtonSearch.Text = "Search"
        Me.ToolTip1.SetToolTip(Me.ButtonSearch, "Add quotes to the user list")
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.AutoSize = True
        Me.btnClear.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClear.Font = New System.Drawing.Font("Consolas", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(82, 408)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(52, 25)
        Me.btnClear.TabIndex = 13
        Me.btnClear.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.btnClear, "Add quotes to the user list")
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'TextBoxSearch
        '
        Me.TextBoxSearch.Location = New System.Drawing.Point(13, 380)
        Me.TextBoxSearch.Name = "TextBoxSearch"
        Me.TextBoxSearch.Size = New System.Drawing.Size(121, 22)
        Me.TextBoxSearch.TabIndex = 10
        '
        'RichTextBoxResults
        '
        Me.RichTextBoxResults.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBoxResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxResults.Location = New System.Drawing.Point(140, 344)
        Me.RichTextBoxResults.Name = "RichTextBoxResults"
        Me.RichTextBoxResults.ReadOnly = True
        Me.RichTextBoxResults.Size = New System.Drawing.Size(654, 96)
        Me.RichTextBoxResults.TabIndex = 14
        Me.RichTextBoxResults.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(26, 355)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 22)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "QuoteView"
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.RichTextBoxResults)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.ButtonSearch)
        Me.Controls.Add(Me.TextBoxSearch)
        Me.Controls.Add(Me.ButtonSaveQuotes)
        Me.Controls.Add(Me.ButtonSettings)
        Me.Controls.Add(Me.ButtonRandomQuote)
        Me.Controls.Add(Me.ButtonDeleteQuote)
        Me.Controls.Add(Me.ButtonEditQuote)
        Me.Controls.Add(Me.ButtonAddQuote)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QuoteView 1.00"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ButtonAddQuote As Button
    Friend WithEvents ButtonEditQuote As Button
    Friend WithEvents ButtonDeleteQuote As Button
    Friend WithEvents ButtonRandomQuote As Button
    Friend WithEvents ButtonSettings As Button
    Friend WithEvents ButtonSaveQuotes As Button
    Friend WithEvents TextBoxSearch As TextBox
    Friend WithEvents ButtonSearch As Button
    Friend WithEvents btnClear As Button
    Friend WithEvents RichTextBoxResults As RichTextBox
    Friend WithEvents Label3 As Label
End Class
