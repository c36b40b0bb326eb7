Imports System.Reflection

Public Class StartTests
    Inherits FormTest

    <Fact>
    Sub MainFormIsTheDefaultForm1AndEachModeShowsItsPanelAlone()
        ' OnCreateMainForm and MainForm are non-public, so they are reached by reflection to check
        ' that the main form is the same default Form1 the tests use.
        Dim application = My.MyProject.Application
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        application.GetType().GetMethod("OnCreateMainForm", flags).Invoke(application, Nothing)
        Assert.Same(Form, application.GetType().GetProperty("MainForm", flags).GetValue(application))

        ' Data mode is shown at start.
        Assert.Equal({True, False, False}, {Form.PanelData.Visible, Form.PanelAOI.Visible, Form.PanelGAOI.Visible})
        Form.rbAOI.PerformClick()
        ' Changing mode shows only that mode's panel and leaves both export buttons disabled.
        Assert.Equal({False, True, False, False, False}, {Form.PanelData.Visible, Form.PanelAOI.Visible, Form.PanelGAOI.Visible, Form.bAOIex.Enabled, Form.bGenAOIExp.Enabled})
        Form.rbGen.PerformClick()
        Assert.Equal({False, False, True, False, False}, {Form.PanelData.Visible, Form.PanelAOI.Visible, Form.PanelGAOI.Visible, Form.bAOIex.Enabled, Form.bGenAOIExp.Enabled})
    End Sub

    <Fact>
    Sub EachHelpButtonOpensTheHelpWindowWhosePageStandsBesideTheProgram()
        ' Help pages are looked up in a napoveda folder beside the program's assembly.
        Dim pages = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "napoveda")
        ' Each tuple holds a help button, the letter it stores in Napoveda and the page it needs.
        For Each help In {(Form.hGen, "A"c, "tran_dat.html"), (Form.hPreAOI, "B"c, "tran_aoi.html"), (Form.hGenAOI, "C"c, "gen_aoi.html")}
            help.Item1.PerformClick()
            Assert.Equal(help.Item2, Form.Napoveda)
            Assert.True(My.MyProject.Forms.Form2.Visible)
            Assert.Equal("Nápověda", My.MyProject.Forms.Form2.Text)
            Assert.True(File.Exists(Path.Combine(pages, help.Item3)))
            ' Closing the window lets the next iteration check that its button shows it again.
            My.MyProject.Forms.Form2.Close()
        Next
    End Sub
End Class
