''' <summary>
''' Opens the form and checks its icon, its caption and the order of its two tabs.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FormStartsWithIconTitleAndTabs()
        Using form As New IGrab.IGrabForm()
            form.Show()
            Assert.True(form.Visible)
            Assert.NotNull(form.Icon)
            ' The caption is matched exactly, trailing space included.
            Assert.Equal("IGrab - Browse your Ipod ", form.Text)
            Dim tabs As TabControl = CType(form.Controls.Find("tabsTabControl", True)(0), TabControl)
            Assert.Equal({"Music", "About.."}, tabs.TabPages.Cast(Of TabPage).Select(Function(page) page.Text))
        End Using
    End Sub

End Class
