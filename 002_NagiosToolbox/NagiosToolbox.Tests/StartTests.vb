Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub MainFormOpensWithItsImagesAndTooltips()
        ' Opening the window must yield the application's default formMain instance, with its
        ' images loaded, a tooltip on the grid and four tabs.
        Dim main As formMain = Window.Main()
        Assert.Same(main, Nagios_Toolbox.My.MyProject.Forms.formMain)
        Assert.NotNull(main.pbWait.Image)
        Assert.NotNull(main.PictureBox1.Image)
        Assert.NotNull(main.PictureBox2.Image)
        Assert.NotEqual("", main.ToolTips.GetToolTip(main.DataGridViewServers))
        Assert.Equal(4, main.tabstripMain.TabPages.Count)
    End Sub
End Class
