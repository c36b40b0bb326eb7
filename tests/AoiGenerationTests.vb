''' <summary>
''' Tests the generation mode of Form1 through its controls. Fill selects that mode and types six
''' values into its six input fields, and each test then clicks the generate or export button and
''' checks the preview in TextBox1, the clipboard, the exported file and whether export is enabled.
''' The base class answers dialogs from a queue, so each test queues its replies before the click
''' that opens the dialogs.
''' </summary>
Public Class AoiGenerationTests
    Inherits FormTest

    Private Sub Fill(ParamArray values As String())
        Form.rbGen.PerformClick()
        Form.tPocX.Text = values(0)
        Form.tPocY.Text = values(1)
        Form.tKonX.Text = values(2)
        Form.tKonY.Text = values(3)
        Form.tPolX.Text = values(4)
        Form.tPolY.Text = values(5)
    End Sub

    <Fact>
    Sub GenerationNumbersTheCellsRowByRowAndCopiesThemToTheClipboard()
        ' A 1000 by 600 area split 4 by 3 gives 12 cells of 250 by 200. Cell P1 starts at (0;0),
        ' and P5, the first cell of the second row, starts at (0;200).
        Fill("0", "0", "1000", "600", "4", "3")
        Answer("OK")
        Form.bGenAOI.PerformClick()

        ' RemoveEmptyEntries drops the empty piece after the last newline, so the count equals the
        ' number of cells.
        Dim rows = Form.TextBox1.Text.Split({vbNewLine}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(12, rows.Length)
        Assert.Equal(vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "P1" & vbTab & "Rectangle" & vbTab & "4" & vbTab & "P0:(0.0;0.0) P1:(250.0;0.0) P2:(250.0;200.0) P3:(0.0;200.0)" & vbTab, rows(0))
        Assert.StartsWith(vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "P5" & vbTab & "Rectangle" & vbTab & "4" & vbTab & "P0:(0.0;200.0) ", rows(4))
        Assert.StartsWith(vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "P12" & vbTab, rows(11))
        Assert.Equal(Form.TextBox1.Text, Clipboard.GetText())
        Assert.True(Form.bGenAOIExp.Enabled)
    End Sub

    <Fact>
    Sub AMissingOrNonNumericFieldIsAskedForAndAnEmptyAnswerStops()
        Fill("x", "", "1000", "600", "4", "3")
        ' The first prompt gets "0" typed in, which replaces the bad field, as checked below. The
        ' second prompt gets an empty answer, which ends generation with no rows and leaves export
        ' disabled.
        Answer("0", "")
        Form.bGenAOI.PerformClick()

        ' Each missing or non-numeric field opens its own prompt, and both prompts have the same
        ' caption.
        Assert.Equal({"Zadejte chybějící parametr", "Zadejte chybějící parametr"}, Captions)
        Assert.Equal("0", Form.tPocX.Text)
        Assert.Equal("", Form.TextBox1.Text)
        Assert.False(Form.bGenAOIExp.Enabled)
    End Sub

    <Fact>
    Sub ExportWritesTheGeneratedRows()
        Form.rbGen.PerformClick()
        ' The preview is set directly and export is enabled by hand, so export is tested without a
        ' generation run.
        Form.TextBox1.Text = vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "P1" & vbTab & "Rectangle" & vbTab & "4" & vbTab & "P0:(0.0;0.0)" & vbTab & vbNewLine
        Form.bGenAOIExp.Enabled = True
        Form.FolderBrowserDialog1.SelectedPath = Folder
        Answer("OK", "OK")
        Form.bGenAOIExp.PerformClick()

        Assert.Equal("Export dat", Captions.Last())
        ' The file gets the preview text exactly, under this fixed name in the chosen folder.
        Assert.Equal(Form.TextBox1.Text, File.ReadAllText(Path.Combine(Folder, "gen_ogama_aoi_export.txt")))
    End Sub
End Class
