''' <summary>
''' Checks a fresh start window: its menu stays locked while the title animation runs, and each info
''' label opened from the menu locks it again until a click hides the label.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Startfenster_laeuft_an_und_gibt_das_Menue_frei()
        Run(Sub()
                ' Clearing the default instance makes F.Form_Start build a new window, so the
                ' locked menu is seen even if another test already ran it.
                F.Form_Start = Nothing ' a fresh start window, whichever test ran before
                Dim S = F.Form_Start
                S.Show()
                Assert.False(S.MenuStrip1.Enabled)
                Assert.NotNull(S.Bilder(11))
                Assert.False(String.IsNullOrEmpty(S.lb_Info1.Text))
                Assert.True(Warten(Function() S.MenuStrip1.Enabled), "Titelanimation endet nicht")
                Assert.Null(S.pb_Start.Image)

                Klick(S.UeberDasLernspielToolStripMenuItem)
                Assert.True(S.lb_Info1.Visible)
                Assert.False(S.MenuStrip1.Enabled)
                Klick(S.lb_Info1)
                Assert.False(S.lb_Info1.Visible)
                Klick(S.WeitereProdukteToolStripMenuItem)
                Assert.True(S.lb_Info2.Visible)
                Klick(S.lb_Info2)
                Assert.False(S.lb_Info2.Visible)
                ' Only after the second label is hidden is the menu free again.
                Assert.True(S.MenuStrip1.Enabled)
            End Sub)
    End Sub
End Class
