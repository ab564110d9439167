Imports Xunit

Public Class CyneTiaStartTests
    <Fact>
    Public Sub MainWindowBuildsItsMenuRibbonAndStudyPage()
        Dim study = Type.GetType("CyneTia.frmStudy, CyneTia", True)
        Using form = CType(Activator.CreateInstance(study), Form)
            Assert.IsType(Of MenuStrip)(form.Controls("MainMenu1"))
            Dim ribbon = Assert.IsType(Of pzRibbon.jcTabControl)(form.Controls("ribbon3"))
            Assert.Equal({"Home", "Study", "Print", "Games", "Help"}, ribbon.TabPages.Select(Function(p) p.Text))
            Dim pages = Assert.IsType(Of TabControl)(form.Controls("TabControl1"))
            Dim page = pages.TabPages("TabPage1")
            Assert.Equal("Study", page.Text)
            Assert.IsType(Of TextBox)(page.Controls("txtAnswer"))
        End Using
    End Sub
End Class
