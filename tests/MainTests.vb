''' <summary>
''' Opens the main window and checks its caption, that the tab pages are in XP-then-Vista order and
''' each holds exactly one panel of its type, and that the pbBar picture has an image.
''' </summary>
Public Class MainTests

    <Fact>
    Sub MainWindowHoldsBothPanels()
        Using f = ShowMain()
            Assert.True(f.Visible)
            Assert.Equal("OEM Info Editor", f.Text)
            Dim pages = C(Of TabControl)(f, "tcMain").TabPages
            Assert.Equal({"Windows XP", "Windows Vista and later"}, pages.Cast(Of TabPage).Select(Function(p) p.Text))
            Assert.IsType(Of ucXP)(pages(0).Controls.Cast(Of Control).Single)
            Assert.IsType(Of ucVista)(pages(1).Controls.Cast(Of Control).Single)
            Assert.NotNull(C(Of PictureBox)(f, "pbBar").Image)
        End Using
    End Sub

End Class
