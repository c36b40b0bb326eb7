''' <summary>
''' Tests the conversion of SMI sample exports, found in the data folder and its subfolders, into
''' one table per respondent in an Ogama folder inside the output folder, plus a zero.txt table of
''' stimuli. Respondent names also fill lBoxR. Samples writes the input files, Table builds the
''' expected output, and Convert points both folder dialogs at the test folders and queues the
''' dialog replies before clicking bData.
''' </summary>
Public Class DataConversionTests
    Inherits FormTest

    ''' <summary>
    ''' Data is created for each test, while Ogama is only a path that the conversion itself
    ''' creates. One test checks that it is absent after a cancel.
    ''' </summary>
    Private ReadOnly Data As String = Directory.CreateDirectory(Path.Combine(Folder, "data")).FullName
    Private ReadOnly Ogama As String = Path.Combine(Folder, "Ogama")

    ''' <summary>Writes an SMI sample export: its header, then one row a sample of time, X, Y and stimulus.</summary>
    Private Sub Samples(file As String, ParamArray samples As String())
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        ' Spaces in each sample become tabs, so a sample field cannot contain a space.
        IO.File.WriteAllText(file, "Time" & vbTab & "Type" & vbTab & "Trial" & vbTab & "X" & vbTab & "Y" & vbTab & "Stimulus" & vbCrLf &
            String.Concat(samples.Select(Function(s) s.Replace(" ", vbTab) & vbCrLf)))
    End Sub

    Private Sub Convert(ParamArray replies As String())
        Form.FolderBrowserDialog1.SelectedPath = Data
        Form.FolderBrowserDialog2.SelectedPath = Folder
        Answer(replies)
        Form.bData.PerformClick()
    End Sub

    Private Shared Function Table(ParamArray rows As String()) As String
        Return String.Concat(rows.Select(Function(r) r.Replace(" ", vbTab) & Environment.NewLine))
    End Function

    <Fact>
    Sub EachRespondentGetsATableWithTheFirstFilesStimulusIdsAndZeroListsThem()
        ' P01 meets a.jpg before b.jpg, and P02 in a subfolder meets them in the other order.
        Samples(Path.Combine(Data, "exp_P01_samples.txt"), "100 SMP 1 10.5 20.5 a.jpg", "200 SMP 1 11 21 a.jpg", "300 SMP 1 12 22 b.jpg", "400 SMP 1 13 23 b.jpg")
        Samples(Path.Combine(Data, "sub", "exp_P02_samples.txt"), "100 SMP 1 1 2 b.jpg", "200 SMP 1 3 4 a.jpg")
        Convert("OK", "OK", "OK")

        Assert.Equal("Transformace dokončena", Captions.Last())
        ' Stimulus ids follow the first file's order, so a.jpg is 1 and b.jpg is 2, and P02 keeps
        ' those ids. TRIAL counts stimulus changes per respondent and ignores the input trial: P01
        ' gets 1,1,2,2 and P02 gets 1,2. ID restarts at 1 in each file.
        Assert.Equal(Table("ID TIME SUBJECT TRIAL X Y STIMULUSID STIMULUS", "1 100 P01 1 10.5 20.5 1 a.jpg", "2 200 P01 1 11 21 1 a.jpg", "3 300 P01 2 12 22 2 b.jpg", "4 400 P01 2 13 23 2 b.jpg"),
                     File.ReadAllText(Path.Combine(Ogama, "P01.txt")))
        Assert.Equal(Table("ID TIME SUBJECT TRIAL X Y STIMULUSID STIMULUS", "1 100 P02 1 1 2 2 b.jpg", "2 200 P02 2 3 4 1 a.jpg"),
                     File.ReadAllText(Path.Combine(Ogama, "P02.txt")))
        ' zero.txt starts with a 0 row for zero.jpg, then has one row per stimulus with time,
        ' trial, X and Y all equal to its id.
        Assert.Equal(Table("ID TIME SUBJECT TRIAL X Y STIMULUSID STIMULUS", "0 500 ZERO 0 500 500 0 zero.jpg", "1 1 ZERO 1 1 1 1 a.jpg", "2 2 ZERO 2 2 2 2 b.jpg"),
                     File.ReadAllText(Path.Combine(Ogama, "zero.txt")))
        Assert.Equal({"P01", "P02"}, Form.lBoxR.Items.Cast(Of String))
    End Sub

    <Fact>
    Sub AWrongFormatFileStopsBeforeZeroAndResetsTheBar()
        ' "abc" in the time column is not a number.
        Samples(Path.Combine(Data, "exp_P09_samples.txt"), "abc SMP 1 10 20 a.jpg")
        Convert("OK", "OK", "OK")

        Assert.Equal("Špatný formát vstupních dat", Captions.Last())
        ' The Ogama folder exists but holds nothing, not even zero.txt.
        Assert.Empty(Directory.GetFiles(Ogama))
        Assert.Equal(0, Form.ProgBar.Value)
    End Sub

    <Fact>
    Sub CancellingTheOutputFolderConvertsNothing()
        Samples(Path.Combine(Data, "exp_P01_samples.txt"), "100 SMP 1 10 20 a.jpg")
        ' Only one reply is queued, so the next dialog has no answer left and is cancelled.
        Convert("OK")

        Assert.False(Directory.Exists(Ogama))
        Assert.Empty(Form.lBoxR.Items)
    End Sub

    <Fact>
    Sub ATypedNameIsAskedForAgainUntilItIsAlphanumericAndAnEmptyOneSkipsTheFile()
        Samples(Path.Combine(Data, "exp_P01_samples.txt"), "100 SMP 1 10 20 a.jpg")
        ' Checking this box makes the conversion ask for a name for each respondent.
        Form.CheckBox.Checked = True
        ' "1abc" is refused because it starts with a digit, and "a-b" because it has a hyphen.
        ' Each refusal is acknowledged with OK, and the final empty name skips the file.
        Convert("OK", "OK", "1abc", "OK", "a-b", "OK", "", "OK")

        Assert.Equal({"Pojmenujte respondenta", "Nesmí začínat číslicí", "Pojmenujte respondenta", "Pouze alfanumerické znaky", "Pojmenujte respondenta", "Transformace dokončena"}, Captions.Skip(2))
        Assert.Empty(Form.lBoxR.Items)
        ' With the only file skipped, the conversion writes zero.txt alone.
        Assert.Equal({Path.Combine(Ogama, "zero.txt")}, Directory.GetFiles(Ogama))
    End Sub
End Class
