''' <summary>
''' Tests the conversion of an XML list of areas into tab-separated preview rows in tVystup, and the
''' export of that preview to ogama_aoi_export.txt in the chosen folder. Row builds one expected
''' line: three zero columns, then name, type, point count and points, a trailing tab and a newline.
''' The second test exports twice into the same folder and checks that answering No to the
''' existing-file question leaves the first content in place.
''' </summary>
Public Class AoiTests
    Inherits FormTest

    Private Shared Function Row(name As String, type As String, count As String, points As String) As String
        Return vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & name & vbTab & type & vbTab & count & vbTab & points & vbTab & vbNewLine
    End Function

    <Fact>
    Sub ConversionWritesEachAreaAndCountsPolygonPointsAfterThePreviousName()
        Dim xml = Path.Combine(Folder, "aoi.xml")
        ' Three areas of three types, each given only by its points.
        File.WriteAllText(xml, "<ArrayOfDynamicAOI>" &
            "<DynamicAOI><Points><Point><X>10</X><Y>20</Y></Point><Point><X>110</X><Y>220</Y></Point></Points><Type>Rectangle</Type><Name>Okno</Name></DynamicAOI>" &
            "<DynamicAOI><Points><Point><X>300</X><Y>300</Y></Point><Point><X>400</X><Y>300</Y></Point><Point><X>350</X><Y>380</Y></Point></Points><Type>Polygon</Type><Name>Trojuhelnik</Name></DynamicAOI>" &
            "<DynamicAOI><Points><Point><X>500</X><Y>100</Y></Point><Point><X>600</X><Y>150</Y></Point></Points><Type>Ellipse</Type><Name>Kruh</Name></DynamicAOI>" &
            "</ArrayOfDynamicAOI>")
        Form.rbAOI.PerformClick()
        ' The path is not a button's text, so the base class types it into the dialog's text
        ' field.
        Answer(xml, "OK")
        Form.bAOI.PerformClick()

        ' Rectangle corners (10;20) and (110;220) become four points clockwise from the top left.
        ' The Polygon is written as Polyline, with each of its three points followed by a space.
        ' The Ellipse's bounds (500;100) and (600;150) also become four corner points.
        Assert.Equal(Row("Okno", "Rectangle", "4", "P0:(10.0;20.0) P1:(110.0;20.0) P2:(110.0;220.0) P3:(10.0;220.0)") &
                     Row("Trojuhelnik", "Polyline", "3", "P0:(300.0;300.0) P1:(400.0;300.0) P2:(350.0;380.0) ") &
                     Row("Kruh", "Ellipse", "4", "P0:(500.0;100.0) P1:(600.0;100.0) P2:(600.0;150.0) P3:(500.0;150.0)"), Form.tVystup.Text)
        Assert.True(Form.bAOIex.Enabled)
    End Sub

    <Fact>
    Sub ExportWritesThePreviewAndKeepsAnExistingFileOnNo()
        Dim export = Path.Combine(Folder, "ogama_aoi_export.txt")
        Form.rbAOI.PerformClick()
        Form.tVystup.Text = Row("Okno", "Rectangle", "4", "P0:(1.0;2.0)")
        Form.bAOIex.Enabled = True
        Form.FolderBrowserDialog1.SelectedPath = Folder
        Answer("OK", "OK")
        Form.bAOIex.PerformClick()
        Assert.Equal(Form.tVystup.Text, File.ReadAllText(export))

        Dim written = Form.tVystup.Text
        Form.tVystup.Text = "jiný náhled"
        ' The second reply, No, answers the existing-file question, so the file keeps its first
        ' content.
        Answer("OK", "No")
        Form.bAOIex.PerformClick()
        Assert.Equal("Soubor existuje", Captions.Last())
        Assert.Equal(written, File.ReadAllText(export))
    End Sub
End Class
