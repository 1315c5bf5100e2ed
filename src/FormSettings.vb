' Lets the user choose a font size, font style and text color, and persists them in My.Settings.
' Load fills both combo boxes and restores the saved values, the color button changes
' SelectedTextColor and the preview, and Save copies the choices into the public properties and
' settings, then closes with OK.
Imports System.Drawing.Text
Imports Microsoft.Win32

Public Class FormSettings
    Public Property SelectedFontSize As Integer
    Public Property SelectedFontStyle As FontStyle
    Public Property SelectedTextColor As Color

    Private Sub FormSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Populate font size options
        ComboBoxFontSize.Items.AddRange({10, 12, 14, 16, 18, 20, 24, 28, 32}.Select(Function(i) i.ToString()).ToArray())
        ' Items must already be added; index 1 ("12") is selected before the saved size, which
        ' must match one of these strings.
        ComboBoxFontSize.SelectedIndex = 1 ' Default font size
        ComboBoxFontSize.SelectedItem = My.Settings.FontSize.ToString()

        ' Populate font style options
        For Each currentStyle As FontStyle In [Enum].GetValues(GetType(FontStyle))
            ComboBoxFontStyle.Items.Add(currentStyle)
        Next
        ComboBoxFontStyle.SelectedIndex = 0 ' Default font style
        ComboBoxFontStyle.SelectedItem = My.Settings.FontStyle

        ' Start from the saved text color, so a save without choosing one keeps it
        SelectedTextColor = Color.FromArgb(My.Settings.TextColor)
        Me.ActiveControl = LabelPreview


    End Sub

    Private Sub ButtonChooseColor_Click(sender As Object, e As EventArgs) Handles ButtonChooseColor.Click
        Using colorDialog As New ColorDialog()
            If colorDialog.ShowDialog() = DialogResult.OK Then
                SelectedTextColor = colorDialog.Color
                LabelPreview.ForeColor = SelectedTextColor
                LabelPreview.Text = "Sample Quote Preview"
            End If
        End Using
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click

        ' Save selected settings
        SelectedFontSize = Integer.Parse(ComboBoxFontSize.SelectedItem.ToString())
        ' The style list holds only single FontStyle members, so a combined style such as Bold
        ' plus Italic cannot be chosen here.
        SelectedFontStyle = CType(ComboBoxFontStyle.SelectedItem, FontStyle)

        ' Set settings in the application's environment
        My.Settings.FontSize = SelectedFontSize
        My.Settings.FontStyle = SelectedFontStyle
        ' Color is stored as an ARGB integer, which Load turns back with FromArgb.
        My.Settings.TextColor = SelectedTextColor.ToArgb()
        My.Settings.Save()

        ' Setting OK lets the caller of ShowDialog detect a save and read the Selected properties.
        DialogResult = DialogResult.OK
        Close()

    End Sub
End Class
