Imports System.Configuration
Imports System.Reflection

Public Class SettingsTests

    <Fact>
    Sub SaveAppliesTheFontAndColourAndTheNextStartRestoresThem()
        Dim chosen As Color
        Using main = OpenMain()
            Click(main, "ButtonSettings",
                  Sub(d)
                      ' The size is picked as the string "20" and the style as a FontStyle value;
                      ' later checks expect both labels at 20 points and bold.
                      Find(Of ComboBox)(d, "ComboBoxFontSize").SelectedItem = "20"
                      Find(Of ComboBox)(d, "ComboBoxFontStyle").SelectedItem = FontStyle.Bold
                      ' This opens the colour dialog, which Click hands to the second answer
                      ' before Save is pressed.
                      Find(Of Button)(d, "ButtonChooseColor").PerformClick()
                      Find(Of Button)(d, "ButtonSave").PerformClick()
                  End Sub,
                  Sub(colors)
                      ' A click on the first base colour swatch of Mono's colour dialog that is neither
                      ' black nor white, then OK.
                      Dim swatches = colors.Controls.Cast(Of Control)().Single(Function(c) c.GetType().Name = "BaseColorControl").Controls.Cast(Of Control)()
                      ' Each swatch keeps its colour in a private field, read through reflection
                      ' so the test knows which colour it picked.
                      Dim colourOf = Function(c As Control) CType(c.GetType().GetField("internalcolor", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(c), Color)
                      Dim swatch = swatches.First(Function(c) c.GetType().Name = "SmallColorControl" AndAlso Not {Color.Black.ToArgb(), Color.White.ToArgb()}.Contains(colourOf(c).ToArgb()))
                      chosen = colourOf(swatch)
                      ' A swatch is not a button, so its protected OnClick is called through
                      ' reflection to select it.
                      GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(swatch, {EventArgs.Empty})
                      colors.Controls.OfType(Of Button)().Single(Function(b) b.Text = "OK").PerformClick()
                  End Sub)
            ' A non-black choice lets the colour checks show that the pick took effect.
            Assert.NotEqual(Color.Black.ToArgb(), chosen.ToArgb())
            AssertStyled(main, 20, FontStyle.Bold, chosen)

            ' Opened again, the dialog starts from the saved settings, so Save alone keeps them.
            Click(main, "ButtonSettings", Sub(d) Find(Of Button)(d, "ButtonSave").PerformClick())
            AssertStyled(main, 20, FontStyle.Bold, chosen)

            ' Closing the dialog without Save changes nothing.
            Click(main, "ButtonSettings",
                  Sub(d)
                      Find(Of ComboBox)(d, "ComboBoxFontSize").SelectedItem = "32"
                      d.Close()
                  End Sub)
            AssertStyled(main, 20, FontStyle.Bold, chosen)
        End Using

        ' Read back from disk, the settings style the quote of the next start.
        Dim settings = CType(GetType(Form1).Assembly.GetType("QuoteView.My.MySettings").GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        settings.Reload()
        Try
            Using again = OpenMain()
                AssertStyled(again, 20, FontStyle.Bold, chosen)
            End Using
        Finally
            ' Reset runs in Finally, so the stored settings return to their defaults even when an
            ' assertion fails, and other tests start from those defaults.
            settings.Reset()
        End Try
    End Sub

    Private Shared Sub AssertStyled(main As Form1, size As Single, style As FontStyle, colour As Color)
        For Each label In {Find(Of Label)(main, "Label1"), Find(Of Label)(main, "Label2")}
            Assert.Equal(size, label.Font.Size)
            Assert.Equal(style, label.Font.Style)
            Assert.Equal(colour.ToArgb(), label.ForeColor.ToArgb())
        Next
    End Sub
End Class
