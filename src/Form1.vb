' Converts eye-tracking sample files found under a chosen folder into tab-separated per-respondent
' files plus a shared zero.txt, and builds area-of-interest text for pasting into Ogama, either
' from an XML shape file or as a regular grid of rectangles. In data mode, bData_Click collects
' file paths with Search, calls generovani once per file in list order, and finally calls zero.
' The first file fills the form-level Stimul table, which later files and zero.txt use for
' stimulus IDs, and chybny_format lets generovani stop the whole run. Both area-of-interest
' handlers put their result in a text box and on the clipboard and enable an export button, which
' the three mode radio buttons disable again. The help buttons set Napoveda before showing Form2.
Imports System.IO
Imports System.Xml
''' <summary>
''' Three panels, one per mode, sit at one spot on the form, and the fields below carry state
''' between handler calls.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Public, and set to "A", "B" or "C" by the help handlers right before Form2.Show().
    ''' </summary>
    Public Napoveda As Char
    ''' <summary>
    ''' Set by generovani when a file's first data value is not numeric. bData_Click checks it after
    ''' each file to end the run, and clears it at the start of the next run.
    ''' </summary>
    Public chybny_format As Boolean = False
    ''' <summary>
    ''' Holds the stimulus names from the first converted file, starting at index 1. The index is
    ''' the stimulus ID used for later files and in zero.txt, and the array keeps its contents
    ''' between calls of generovani in one run.
    ''' </summary>
    Dim Stimul(1) As String
    ''' <summary>
    ''' Runs the whole data conversion: it resets state, lists every file below the chosen source
    ''' folder, prepares an empty Ogama subfolder in the chosen output folder, converts each file,
    ''' then writes zero.txt. Any exception not handled inside the called methods ends the run with
    ''' a generic error box.
    ''' </summary>
    Private Sub bData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bData.Click
        Try
            tool.Text = ""
            ProgBar.Value = 0
            chybny_format = False
            ' Stimul is emptied here because generovani(0) rebuilds it and later files look names
            ' up in it, so leftover names from a previous run would give wrong IDs.
            ReDim Stimul(1)
            ' Items are removed from the end so that each remaining index stays valid while the
            ' count shrinks.
            For i As Integer = lBoxR.Items.Count - 1 To 0 Step -1
                lBoxR.Items.RemoveAt(i)
            Next
            For i As Integer = lBox.Items.Count - 1 To 0 Step -1
                lBox.Items.RemoveAt(i)
            Next
            Dim posun As Integer
            FolderBrowserDialog1.Description = "Vyberte složku obsahující data SMI"
            FolderBrowserDialog1.ShowNewFolderButton = False
            FolderBrowserDialog2.ShowNewFolderButton = True
            FolderBrowserDialog2.Description = "Vyberte složku pro uložení dat OGAMA"
            If FolderBrowserDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Fills lBox with every file path below the source folder, which fixes the number and
            ' order of files converted; index 0 becomes the file that defines stimulus IDs.
            Search(FolderBrowserDialog1.SelectedPath)
            ' This repeats until the chosen folder has no Ogama subfolder or the user agrees to
            ' send the existing one to the recycle bin. Cancel stops the conversion.
            Do
                If FolderBrowserDialog2.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                If System.IO.Directory.Exists(FolderBrowserDialog2.SelectedPath & "\Ogama") Then
                    If MsgBox("Složka již existuje, data v ní budou smazána.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Složka existuje") = MsgBoxResult.No Then Continue Do
                    ' The old folder goes to the recycle bin, and only error dialogs are shown.
                    My.Computer.FileSystem.DeleteDirectory(FolderBrowserDialog2.SelectedPath & "\Ogama", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                End If
                Exit Do
            Loop
            My.Computer.FileSystem.CreateDirectory(FolderBrowserDialog2.SelectedPath & "\Ogama")
            ' From here on SelectedPath points at the Ogama subfolder. generovani and zero both
            ' build their output paths from it, so this must happen before the loop.
            FolderBrowserDialog2.SelectedPath = FolderBrowserDialog2.SelectedPath & "\Ogama"
            ' The progress bar moves in count + 1 equal steps, one per file and one for zero.txt.
            ' The Double quotient is rounded into an Integer: 3 files give 100 / 4 = 25, and 6
            ' files give 14.28, stored as 14.
            posun = 100 / (lBox.Items.Count + 1)
            For i As Integer = 0 To lBox.Items.Count - 1
                ' A file skipped by generovani (empty respondent name or a caught exception)
                ' leaves chybny_format False, so the loop goes on; only the format check stops it.
                generovani(i)
                If chybny_format = True Then
                    ProgBar.Value = 0
                    Exit Sub
                End If
                ' Math.Min caps the value at Maximum, which rounded-up steps can pass: 5 files
                ' give steps of 17, and with a Maximum of 100 six of them would reach 102.
                ProgBar.Value = Math.Min(ProgBar.Maximum, ProgBar.Value + posun)
            Next
            ' Runs after all files, so Stimul holds what generovani(0) collected.
            zero(FolderBrowserDialog2.SelectedPath)
            ProgBar.Value = Math.Min(ProgBar.Maximum, ProgBar.Value + posun)
            tool.Text = "Dokončeno"
            MsgBox("Soubory naleznete ve složce " & FolderBrowserDialog2.SelectedPath, MsgBoxStyle.Information, "Transformace dokončena")
            Exit Sub
        Catch
            MsgBox("Chyba programu", MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub
    ''' <summary>
    ''' Writes zero.txt in Umisteni: a header row, a fixed row for zero.jpg with stimulus ID 0, then
    ''' one row per Stimul entry from index 1 up. Stimul.Count is the array length, so rows run from
    ''' 0 to Count. With names at indexes 1 to 3 (Count 4), rows 2, 3 and 4 take Stimul(1),
    ''' Stimul(2) and Stimul(3).
    ''' </summary>
    Private Sub zero(ByVal Umisteni As String)
        Dim Radek As String = ""
        ' Column 0 of STR is never filled; columns 1 to 8 match the header.
        Dim STR(Stimul.Count, 8) As Object
        Dim Citac2 As Integer = 1
        ' OpenTextFileWriter with True appends to an existing zero.txt rather than replacing it.
        Dim sw As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Umisteni & "\zero.txt", True)
        For citac_radky As Integer = 0 To Stimul.Count
            If citac_radky = 0 Then
                STR(0, 1) = "ID"
                STR(0, 2) = "TIME"
                STR(0, 3) = "SUBJECT"
                STR(0, 4) = "TRIAL"
                STR(0, 5) = "X"
                STR(0, 6) = "Y"
                STR(0, 7) = "STIMULUSID"
                STR(0, 8) = "STIMULUS"
            ElseIf citac_radky = 1 Then
                STR(citac_radky, 1) = "0"
                STR(citac_radky, 2) = "500"
                STR(citac_radky, 3) = "ZERO"
                STR(citac_radky, 4) = "0"
                STR(citac_radky, 5) = "500"
                STR(citac_radky, 6) = "500"
                STR(citac_radky, 7) = "0"
                STR(citac_radky, 8) = "zero.jpg"
            Else
                ' Citac2 starts at 1 and counts rows after the fixed one, so it both indexes
                ' Stimul and fills every numeric column of that row.
                STR(citac_radky, 1) = Citac2
                STR(citac_radky, 2) = Citac2
                STR(citac_radky, 3) = "ZERO"
                STR(citac_radky, 4) = Citac2
                STR(citac_radky, 5) = Citac2
                STR(citac_radky, 6) = Citac2
                STR(citac_radky, 7) = Citac2
                STR(citac_radky, 8) = Stimul(Citac2)
                Citac2 += 1
            End If
        Next
        ' Each row becomes eight tab-separated fields with no tab after the last one.
        For citac_radky As Integer = 0 To Stimul.Count
            For citac_sloupce As Integer = 1 To 8 Step 1
                If citac_sloupce < 8 Then
                    Radek = Radek & STR(citac_radky, citac_sloupce) & vbTab
                Else
                    Radek = Radek & STR(citac_radky, citac_sloupce)
                End If
            Next
            sw.WriteLine(Radek)
            Radek = ""
        Next
        sw.Close()
    End Sub
    ''' <summary>
    ''' Converts the file at lBox index HodnotaIndexu into SUBJECT.txt in the output folder. The
    ''' text is flattened into one token list. The first six tokens are skipped as a header, and
    ''' each record then takes six tokens: time, two ignored values, X, Y and stimulus name. Trials
    ''' and stimulus IDs come from changes in the stimulus name. Index 0 builds Stimul and later
    ''' indexes only look names up in it, so bData_Click must call index 0 first.
    ''' </summary>
    Private Sub generovani(ByVal HodnotaIndexu As Integer)
        Dim sw As StreamWriter = Nothing
        Try
            Dim ID As Integer = 1
            Dim SUBJECT As String
            Dim TRIAL As Integer = 1
            Dim STIMULUSID As Integer = 1
            Dim COLUMNS As Integer = 8
            Dim FILELINES As String
            Dim RADEK As Integer
            Dim Struktura(1, 8) As String
            Dim Obsah As String = My.Computer.FileSystem.ReadAllText(lBox.Items(HodnotaIndexu))
            Dim citac_radky As Double
            ' Line breaks become tabs so that Split yields one flat list of fields; record
            ' boundaries are found only by counting six tokens per record.
            Obsah = Obsah.Replace(vbNewLine, vbTab)
            Dim list() As String
            list = Obsah.Split(vbTab)
            Dim Lajna As Integer = 6
            FILELINES = ""
            ' The default respondent name is the text between the last two underscores of the
            ' path, for example "P07" from "...\exp_P07_samples.txt", and empty when it has none.
            Dim limit As Integer = InStrRev(lBox.Items(HodnotaIndexu), "_")
            Dim limit2 As Integer = InStrRev(lBox.Items(HodnotaIndexu), "_", limit - 1)
            Dim Jmeno As String = Mid(lBox.Items(HodnotaIndexu), limit2 + 1, Math.Max(0, limit - limit2 - 1))
            tool.Text = lBox.Items(HodnotaIndexu)
            ' list(6) is the first record's time value. A non-numeric value means the layout does
            ' not match, and it stops the whole run through chybny_format. A file with fewer than
            ' seven tokens throws here instead and lands in the Catch.
            If IsNumeric(list(6)) = False Then
                MsgBox("Chyba ve vstupních datech. Správný formát je uveden v nápovědě.", MsgBoxStyle.Exclamation, "Špatný formát vstupních dat")
                chybny_format = True
                Exit Sub
            End If
Label15:
            ' With the box checked, the user names every respondent; Cancel or an empty entry
            ' skips the file without stopping the run.
            If CheckBox.Checked = True Then
                SUBJECT = InputBox(lBox.Items(HodnotaIndexu), "Pojmenujte respondenta", Jmeno, -1, -1)
                If SUBJECT = "" Then
                    Exit Sub
                ElseIf IsNumeric(SUBJECT.Chars(0)) = True Then
                    MsgBox("Označení respondenta nesmí začínat číslicí.", MsgBoxStyle.Exclamation, "Nesmí začínat číslicí")
                    ' The rejected entry becomes the default for the next prompt, so it can be
                    ' edited rather than retyped.
                    Jmeno = SUBJECT
                    GoTo Label15
                End If
                For i As Integer = 0 To Len(SUBJECT) - 1
                    ' Allowed codes are 48 to 57, 97 to 122 and 65 to 90, that is, ASCII digits
                    ' and letters only. Anything else, including spaces and accented letters,
                    ' fails.
                    If Not ((Asc(SUBJECT.Chars(i)) > 47 And Asc(SUBJECT.Chars(i)) < 58) Or (Asc(SUBJECT.Chars(i)) > 96 And Asc(SUBJECT.Chars(i)) < 123) Or (Asc(SUBJECT.Chars(i)) > 64 And Asc(SUBJECT.Chars(i)) < 91)) Then
                        MsgBox("Označení respondenta musí být tvořeno pouze alfanumerickými znaky.", MsgBoxStyle.Exclamation, "Pouze alfanumerické znaky")
                        Jmeno = SUBJECT
                        GoTo Label15
                    End If
                Next
                ' A name that already has an output file in the output folder is refused here and
                ' the prompt repeats.
                If My.Computer.FileSystem.FileExists(FolderBrowserDialog2.SelectedPath & "\" & SUBJECT & ".txt") = True Then
                    MsgBox("Respondent existuje, zadejte jiné označení.", MsgBoxStyle.Exclamation, "Respondent již existuje")
                    GoTo Label15
                End If
            Else
                ' When the box is unchecked, the name taken from the path is used without the
                ' duplicate check above.
                SUBJECT = Jmeno
            End If
' Names taken from the path must meet the same rules, and the prompt repeats until they do. An
' empty answer, including Cancel, skips this file.
Label16:
            ' Chars(0) needs at least one character. An empty name taken from the path throws
            ' here, and the Catch below shows the general error, so that file is not converted.
            If IsNumeric(SUBJECT.Chars(0)) = True Then
                MsgBox("Označení respondenta nesmí začínat číslicí.", MsgBoxStyle.Exclamation, "Nesmí začínat číslicí")
                SUBJECT = InputBox(lBox.Items(HodnotaIndexu), "Pojmenujte respondenta", SUBJECT, -1, -1)
                If SUBJECT = "" Then Exit Sub
                GoTo Label16
            End If
            For i As Integer = 0 To Len(SUBJECT) - 1
                If Not ((Asc(SUBJECT.Chars(i)) > 47 And Asc(SUBJECT.Chars(i)) < 58) Or (Asc(SUBJECT.Chars(i)) > 96 And Asc(SUBJECT.Chars(i)) < 123) Or (Asc(SUBJECT.Chars(i)) > 64 And Asc(SUBJECT.Chars(i)) < 91)) Then
                    MsgBox("Označení respondenta musí být tvořeno pouze alfanumerickými znaky.", MsgBoxStyle.Exclamation, "Pouze alfanumerické znaky")
                    SUBJECT = InputBox(lBox.Items(HodnotaIndexu), "Pojmenujte respondenta", SUBJECT, -1, -1)
                    If SUBJECT = "" Then Exit Sub
                    GoTo Label16
                End If
            Next
            ' lBoxR lists the respondent names in conversion order.
            lBoxR.Items.Add(SUBJECT)
            ' OpenTextFileWriter with True appends, so rows go after whatever the file already
            ' holds.
            sw = My.Computer.FileSystem.OpenTextFileWriter(FolderBrowserDialog2.SelectedPath & "\" & SUBJECT & ".txt", True)
            ' list.Length rows is more than enough, since only about one row per six tokens is
            ' filled.
            ReDim Struktura(list.Length, 8)
            Struktura(0, 1) = "ID"
            Struktura(0, 2) = "TIME"
            Struktura(0, 3) = "SUBJECT"
            Struktura(0, 4) = "TRIAL"
            Struktura(0, 5) = "X"
            Struktura(0, 6) = "Y"
            Struktura(0, 7) = "STIMULUSID"
            Struktura(0, 8) = "STIMULUS"
            ' The row count is list.Length / 6 - 1, made an Integer for the loop. 606 tokens
            ' (header plus 100 records) give 100, and 607, with an empty token after a final line
            ' break, give 100.17, also 100.
            For RADEK = 1 To list.Length / 6 - 1
                For COLUMNS = 1 To 8 Step 1
                    ' Lajna walks the token list: case 2 reads the time and jumps 3 to pass the
                    ' two ignored tokens, and cases 5, 6 and 8 read X, Y and stimulus and step 1
                    ' each, for 6 per record. Columns 4 and 7 have no case of their own and are
                    ' set in case 8.
                    Select Case COLUMNS
                        Case 1
                            Struktura(RADEK, COLUMNS) = ID
                            ID += 1
                        Case 2
                            Struktura(RADEK, COLUMNS) = list(Lajna)
                            Lajna += 3
                        Case 3
                            Struktura(RADEK, COLUMNS) = SUBJECT
                        Case 5
                            Struktura(RADEK, COLUMNS) = list(Lajna)
                            Lajna += 1
                        Case 6
                            Struktura(RADEK, COLUMNS) = list(Lajna)
                            Lajna += 1
                        Case 8
                            Struktura(RADEK, COLUMNS) = list(Lajna)
                            ' In the first file, every change of stimulus name from the previous
                            ' row starts a new trial and a new Stimul entry, so the stimulus ID
                            ' equals the trial number. Names A, A, B, B, A give trials 1, 1, 2, 2,
                            ' 3 and Stimul(1..3) = A, B, A.
                            If HodnotaIndexu = 0 Then
                                If RADEK > 1 Then
                                    If Struktura(RADEK, 8) = Struktura(RADEK - 1, 8) Then
                                        Struktura(RADEK, 4) = TRIAL
                                        Struktura(RADEK, 7) = TRIAL
                                    Else
                                        TRIAL += 1
                                        Struktura(RADEK, 4) = TRIAL
                                        ReDim Preserve Stimul(TRIAL)
                                        Stimul(TRIAL) = list(Lajna)
                                        Struktura(RADEK, 7) = TRIAL
                                    End If
                                Else
                                    ' The first row fills Stimul(1), which already exists because
                                    ' Stimul has an upper bound of at least 1 here.
                                    Stimul(TRIAL) = list(Lajna)
                                    Struktura(RADEK, 4) = TRIAL
                                    Struktura(RADEK, 7) = TRIAL
                                End If
                            Else
                                ' Later files count trials the same way but take the ID from the
                                ' first Stimul index whose name matches; Stimul(0) is never
                                ' checked. With Stimul = A, B, A, a row showing A gets ID 1.
                                If RADEK > 1 Then
                                    If Struktura(RADEK, 8) = Struktura(RADEK - 1, 8) Then
                                        Struktura(RADEK, 7) = STIMULUSID
                                        Struktura(RADEK, 4) = TRIAL
                                    Else
                                        TRIAL += 1
                                        Struktura(RADEK, 4) = TRIAL
                                        ' If no name matches, STIMULUSID keeps its previous value,
                                        ' which is 1 before any match.
                                        For i As Integer = 1 To Stimul.Count - 1
                                            If list(Lajna) = Stimul(i) Then
                                                STIMULUSID = i
                                                Exit For
                                            End If
                                        Next
                                        Struktura(RADEK, 7) = STIMULUSID
                                    End If
                                Else
                                    Struktura(RADEK, 4) = TRIAL
                                    For i As Integer = 1 To Stimul.Count - 1
                                        If list(Lajna) = Stimul(i) Then
                                            STIMULUSID = i
                                            Exit For
                                        End If
                                    Next
                                    Struktura(RADEK, 7) = STIMULUSID
                                End If
                            End If
                            Lajna += 1
                    End Select
                Next
            Next
            ' Writes the header plus the same number of rows filled above, each with eight
            ' tab-separated fields.
            For citac_radky = 0 To list.Length / 6 - 1
                For citac_sloupce As Integer = 1 To 7 Step 1
                    FILELINES += Struktura(citac_radky, citac_sloupce) & vbTab
                Next
                FILELINES += Struktura(citac_radky, 8)
                sw.WriteLine(FILELINES)
                FILELINES = ""
            Next
            sw.Close()
        Catch
            ' Closes the writer if it was opened before the failure, which releases the file;
            ' bData_Click then goes on with the next file.
            If sw IsNot Nothing Then sw.Close()
            MsgBox("Chyba programu", MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub
    ''' <summary>
    ''' Adds every file path in Path, then recurses into each subfolder, so a folder's own files
    ''' come before those of its subfolders. If listing fails, an item with Chyba before the folder
    ''' path is added, and whatever was already added stays.
    ''' </summary>
    Private Sub Search(Path As String)
        Try
            For Each File As String In IO.Directory.GetFiles(Path)
                lBox.Items.Add(File)
            Next
            For Each FileDirectory As String In IO.Directory.GetDirectories(Path)
                Search(FileDirectory)
            Next
        Catch
            lBox.Items.Add("Chyba" & Path)
        End Try
    End Sub

    ''' <summary>
    ''' Reads an XML file of shapes and turns each Rectangle, Ellipse or Polygon into one
    ''' tab-separated line in tVystup, then copies the text to the clipboard and enables bAOIex. The
    ''' text of X, Y, Name and Type elements is stored in XMLText in document order from index 1.
    ''' XMLName and XMLTyp hold, per slot, the XMLText index of a name and a type.
    ''' </summary>
    Private Sub bAOI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAOI.Click
        Dim XMLText(1) As String
        Dim XMLTyp(1) As String
        Dim XMLName(1) As String
        Dim Pomocna As Integer = 0
        Dim Counter As Integer = 1
        Dim Counter2 As Integer = 1
        Dim OpenFil As New OpenFileDialog
        tVystup.Text = ""
        OpenFil.Filter = "xml files (*.xml)|*.xml|All files (*.*)|*.*"
        OpenFil.InitialDirectory = "C:\"
        If OpenFil.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tool.Text = "Pracuji..."
            Dim reader As New XmlTextReader(OpenFil.FileName)
            ' With no resolver, external resources such as a DTD are not fetched while reading.
            reader.XmlResolver = Nothing
            While (reader.Read())
                ' Pomocna records which of the four elements was just opened, so the next Text
                ' node is stored. It returns to 0 after one value, and text read while it is 0 is
                ' ignored.
                Select Case reader.NodeType
                    Case XmlNodeType.Element
                        If reader.Name = "X" Then
                            Pomocna = 1
                        End If
                        If reader.Name = "Y" Then
                            Pomocna = 1
                        End If
                        If reader.Name = "Name" Then
                            Pomocna = 2
                        End If
                        If reader.Name = "Type" Then
                            Pomocna = 3
                        End If
                    Case XmlNodeType.Text
                        If Pomocna = 1 Then
                            XMLText(Counter) = reader.Value
                            Pomocna = 0
                            Counter += 1
                            ReDim Preserve XMLText(Counter + 1)
                        End If
                        If Pomocna = 2 Then
                            XMLText(Counter) = reader.Value
                            Pomocna = 0
                            ' A Name records its index under the current Counter2 slot and then
                            ' advances Counter2, while a Type records under the same slot without
                            ' advancing it. So slot i holds a Type and the Name that follows it,
                            ' and the coordinate values stored just before that Type belong to the
                            ' same shape.
                            XMLName(Counter2) = Counter
                            Counter += 1
                            Counter2 += 1
                            ReDim Preserve XMLText(Counter + 1)
                            ReDim Preserve XMLName(Counter2)
                        End If
                        If Pomocna = 3 Then
                            XMLText(Counter) = reader.Value
                            Pomocna = 0
                            XMLTyp(Counter2) = Counter
                            Counter += 1
                            ReDim Preserve XMLText(Counter + 1)
                            ReDim Preserve XMLTyp(Counter2 + 1)
                        End If
                End Select
            End While
            reader.Close()
            ' Counter2 - 1 is the number of Names read, so each named slot is visited once.
            For i = 1 To Counter2 - 1
                ' Rectangles take the four values before the Type as x1, y1, x2, y2 and emit
                ' corners (x1,y1), (x2,y1), (x2,y2), (x1,y2). Each text value gets .0 appended, so
                ' 120 becomes 120.0.
                If XMLText(XMLTyp(i)) = "Rectangle" Then
                    tVystup.Text = tVystup.Text & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & XMLText(XMLName(i)) & vbTab & XMLText(XMLTyp(i)) & vbTab & "4" & vbTab & "P0:(" & XMLText(XMLTyp(i) - 4) & ".0;" & XMLText(XMLTyp(i) - 3) & ".0) P1:(" & XMLText(XMLTyp(i) - 2) & ".0;" & XMLText(XMLTyp(i) - 3) & ".0) P2:(" & XMLText(XMLTyp(i) - 2) & ".0;" & XMLText(XMLTyp(i) - 1) & ".0) P3:(" & XMLText(XMLTyp(i) - 4) & ".0;" & XMLText(XMLTyp(i) - 1) & ".0)" & vbTab & vbNewLine
                End If
                ' Ellipses use the same four-value, four-corner layout and keep the Ellipse type
                ' name.
                If XMLText(XMLTyp(i)) = "Ellipse" Then
                    tVystup.Text = tVystup.Text & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & XMLText(XMLName(i)) & vbTab & XMLText(XMLTyp(i)) & vbTab & "4" & vbTab & "P0:(" & XMLText(XMLTyp(i) - 4) & ".0;" & XMLText(XMLTyp(i) - 3) & ".0) P1:(" & XMLText(XMLTyp(i) - 2) & ".0;" & XMLText(XMLTyp(i) - 3) & ".0) P2:(" & XMLText(XMLTyp(i) - 2) & ".0;" & XMLText(XMLTyp(i) - 1) & ".0) P3:(" & XMLText(XMLTyp(i) - 4) & ".0;" & XMLText(XMLTyp(i) - 1) & ".0)" & vbTab & vbNewLine
                End If
                If XMLText(XMLTyp(i)) = "Polygon" Then
                    ' Citac counts the text values stored since the previous Name, all read as X;Y
                    ' pairs, so the polygon has Citac / 2 vertices. Example: a previous Name at
                    ' index 10 and this Type at 17 give Citac 6, with vertices read from indexes 11
                    ' to 16.
                    Dim Citac As Integer = XMLTyp(i) - XMLName(i - 1) - 1
                    ' Citac2 is the offset of the next pair after P0, and Citac3 is the next vertex
                    ' number.
                    Dim Citac2 As Integer = 1
                    Dim Citac3 As Integer = 1
                    ' The polygon is written as a Polyline with Citac / 2 points; P0 comes from
                    ' the first pair after the previous Name.
                    tVystup.Text = tVystup.Text & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & XMLText(XMLName(i)) & vbTab & "Polyline" & vbTab & Citac / 2 & vbTab & "P0:(" & XMLText(XMLTyp(i) - Citac) & ".0;" & XMLText(XMLTyp(i) - (Citac - 1)) & ".0) "
                    ' Continuing the example, Citac 6 gives P1 from indexes 13 and 14 and P2 from
                    ' 15 and 16, and the loop stops when Citac3 reaches 3.
                    While (Citac / 2 > Citac3)
                        tVystup.Text = tVystup.Text & "P" & Citac3 & ":(" & XMLText(XMLTyp(i) - (Citac - Citac2 - 1)) & ".0;" & XMLText(XMLTyp(i) - (Citac - Citac2 - 2)) & ".0) "
                        Citac2 += 2
                        Citac3 += 1
                    End While
                    tVystup.Text = tVystup.Text & vbTab & vbNewLine
                End If
            Next
            ' The clipboard gets the whole text, and bAOIex can then save the same text to a file.
            Clipboard.SetDataObject(tVystup.Text)
            bAOIex.Enabled = True
            MsgBox("Data pro import byla umístěna do schránky, nyní je stačí vložit do Ogamy.", MsgBoxStyle.Information, "Ogama")
            tool.Text = "Dokončeno"
        Else
            tool.Text = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Each mode button shows its own panel, hides the other two and disables both export buttons,
    ''' so an export needs a fresh generate in the current mode.
    ''' </summary>
    Private Sub rbData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbData.Click
        tool.Text = ""
        PanelAOI.Visible = False
        PanelGAOI.Visible = False
        PanelData.Visible = True
        bGenAOIExp.Enabled = False
        bAOIex.Enabled = False
    End Sub
    Private Sub rbAOI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAOI.Click
        tool.Text = ""
        PanelAOI.Visible = True
        PanelGAOI.Visible = False
        PanelData.Visible = False
        bGenAOIExp.Enabled = False
        bAOIex.Enabled = False
    End Sub

    Private Sub rbGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGen.Click
        tool.Text = ""
        PanelAOI.Visible = False
        PanelGAOI.Visible = True
        PanelData.Visible = False
        bGenAOIExp.Enabled = False
        bAOIex.Enabled = False
    End Sub

    ''' <summary>
    ''' All three panels share one position, so only the visible one shows, and the data panel is
    ''' the starting mode.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PanelAOI.Visible = False
        PanelGAOI.Visible = False
        PanelData.Visible = True
        PanelAOI.Location = New Point(12, 12)
        PanelGAOI.Location = New Point(12, 12)
        PanelData.Location = New Point(12, 12)
    End Sub

    ''' <summary>
    ''' Saves tVystup as ogama_aoi_export.txt in the chosen folder and asks before replacing an
    ''' existing file; cancelling either dialog writes nothing.
    ''' </summary>
    Private Sub bAOIex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAOIex.Click
        Try
            FolderBrowserDialog1.Description = "Vyberte místo pro uložení souboru"
            FolderBrowserDialog1.ShowNewFolderButton = False
            Dim Umisteni As String
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Umisteni = FolderBrowserDialog1.SelectedPath & "/ogama_aoi_export.txt"
                If System.IO.File.Exists(Umisteni) = True Then
                    If MsgBox("Soubor již existuje, dojde k jeho přepsání.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Soubor existuje") = MsgBoxResult.Yes Then
                        My.Computer.FileSystem.WriteAllText(Umisteni, tVystup.Text, False)
                        MsgBox("Data byla exportována do textového souboru.", MsgBoxStyle.Information, "Export dat")
                    Else
                        Exit Sub
                    End If
                Else
                    My.Computer.FileSystem.WriteAllText(Umisteni, tVystup.Text, False)
                    MsgBox("Data byla exportována do textového souboru.", MsgBoxStyle.Information, "Export dat")
                End If
            End If
            Exit Sub
        Catch
            MsgBox("Chyba při exportu dat.", MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    ''' <summary>
    ''' Splits the rectangle between two corners entered on the form into a grid of tPolX columns by
    ''' tPolY rows. It writes one Rectangle line per cell, named P1, P2 and so on row by row, into
    ''' TextBox1 and the clipboard.
    ''' </summary>
    Private Sub bGenAOI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGenAOI.Click
        Dim vystup As String
        Dim zV As Double
        Dim zH As Double
        Dim stimulusX As Integer
        Dim stimulusY As Integer
        Dim stimulusKX As Integer
        Dim stimulusKY As Integer
        Dim poleX As Integer
        Dim poleY As Integer
        Dim delkaV As Double
        Dim delkaH As Double
        Dim Citac As Integer
        Dim Posun As Double
        Dim Ulozeni As Double
        Dim Pole() As String
        TextBox1.Text = ""
Label1:
        ' Each missing or non-numeric field is asked for in turn. An empty answer or Cancel ends
        ' the handler; otherwise the check runs again on the new text.
        If IsNumeric(tPocX.Text) = False Then
            tPocX.Text = InputBox("Zadejte souřadnici X levého horního rohu požadované oblasti.", "Zadejte chybějící parametr", "", -1, -1)
            If tPocX.Text = "" Then Exit Sub
            GoTo Label1
        End If
Label2:
        If IsNumeric(tPocY.Text) = False Then
            tPocY.Text = InputBox("Zadejte souřadnici Y levého horního rohu požadované oblasti.", "Zadejte chybějící parametr", "", -1, -1)
            If tPocY.Text = "" Then Exit Sub
            GoTo Label2
        End If
Label3:
        If IsNumeric(tKonX.Text) = False Then
            tKonX.Text = InputBox("Zadejte souřadnici X pravého dolního rohu požadované oblasti.", "Zadejte chybějící parametr", "", -1, -1)
            If tKonX.Text = "" Then Exit Sub
            GoTo Label3
        End If
Label4:
        If IsNumeric(tKonY.Text) = False Then
            tKonY.Text = InputBox("Zadejte souřadnici Y pravého dolního rohu požadované oblasti.", "Zadejte chybějící parametr", "", -1, -1)
            If tKonY.Text = "" Then Exit Sub
            GoTo Label4
        End If
Label5:
        If IsNumeric(tPolY.Text) = False Then
            tPolY.Text = InputBox("Zadejte počet dělení ve vertikálním směru.", "Zadejte chybějící parametr", "", -1, -1)
            If tPolY.Text = "" Then Exit Sub
            GoTo Label5
        End If
Label6:
        If IsNumeric(tPolX.Text) = False Then
            tPolX.Text = InputBox("Zadejte počet dělení v horizontálním směru.", "Zadejte chybějící parametr", "", -1, -1)
            If tPolX.Text = "" Then Exit Sub
            GoTo Label6
        End If
        ' The texts are converted to Integer on assignment, so every corner coordinate and count
        ' used below is a whole number.
        stimulusX = tPocX.Text
        stimulusY = tPocY.Text
        stimulusKX = tKonX.Text
        stimulusKY = tKonY.Text
        poleX = tPolX.Text
        poleY = tPolY.Text
        Ulozeni = stimulusY
        Posun = stimulusX
        ' delkaV is the cell width and delkaH the cell height, each rounded to five decimals; Abs
        ' makes the size the same whichever way the corners are entered. Corners (0,0) and
        ' (100,50) with 4 columns and 2 rows give 25 and 25.
        delkaV = Math.Abs(Math.Round((stimulusX - stimulusKX) / poleX, 5))
        delkaH = Math.Abs(Math.Round((stimulusY - stimulusKY) / poleY, 5))
        Citac = 1
        ' Posun is the left edge of the current cell and Ulozeni its top; zV and zH are the right
        ' and bottom edges. In the example, P1 spans 0 to 25 in both directions, P4 starts at x
        ' 75, and P5 starts the second row at y 25.
        For i = 1 To poleY Step 1
            For g = 1 To poleX Step 1
                zH = Ulozeni + delkaH
                zV = Posun + delkaV
                ReDim Pole(19)
                ' Pole(0) carries all earlier output, so vystup grows by one line per cell.
                Pole(0) = vystup
                Pole(1) = vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "P"
                Pole(2) = Citac
                Pole(3) = vbTab & "Rectangle" & vbTab & "4" & vbTab & "P0:(" 'xxx.0;yyy.0
                ' Format keeps one decimal, so 25 becomes 25.0. A culture that uses a comma as the
                ' decimal sign is handled by the Replace below.
                Pole(4) = Format(Posun, "#######0.0")
                Pole(5) = ";"
                Pole(6) = Format(Ulozeni, "#######0.0")
                Pole(7) = ") P1:("
                Pole(8) = Format(zV, "#######0.0")
                Pole(9) = ";"
                Pole(10) = Format(Ulozeni, "#######0.0")
                Pole(11) = ") P2:("
                Pole(12) = Format(zV, "#######0.0")
                Pole(13) = ";"
                Pole(14) = Format(zH, "#######0.0")
                Pole(15) = ") P3:("
                Pole(16) = Format(Posun, "#######0.0")
                Pole(17) = ";"
                Pole(18) = Format(zH, "#######0.0")
                Pole(19) = ")" & vbTab & vbNewLine
                vystup = String.Concat(Pole)
                Posun += delkaV
                Citac += 1
            Next
            Ulozeni += delkaH
            ' Posun returns to the left edge for the next row.
            Posun = stimulusX
        Next
        TextBox1.Text = vystup
        ' Every comma becomes a period, so the decimals always match the x.0;y.0 layout of the
        ' point text.
        TextBox1.Text = TextBox1.Text.Replace(",", ".")
        Clipboard.SetDataObject(TextBox1.Text)
        bGenAOIExp.Enabled = True
        tool.Text = "Dokončeno"
        MsgBox("Data pro import byla umístěna do schránky, nyní je stačí vložit do Ogamy.", MsgBoxStyle.Information, "Ogama")
    End Sub

    ''' <summary>
    ''' Does the same export as bAOIex_Click, but for the grid text in TextBox1, saved as
    ''' gen_ogama_aoi_export.txt.
    ''' </summary>
    Private Sub bGenAOIExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGenAOIExp.Click
        Try
            FolderBrowserDialog1.Description = "Vyberte místo pro uložení souboru"
            FolderBrowserDialog1.ShowNewFolderButton = False
            Dim Umisteni As String
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Umisteni = FolderBrowserDialog1.SelectedPath & "/gen_ogama_aoi_export.txt"
                If System.IO.File.Exists(Umisteni) = True Then
                    If MsgBox("Soubor již existuje, dojde k jeho přepsání.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Soubor existuje") = MsgBoxResult.Yes Then
                        My.Computer.FileSystem.WriteAllText(Umisteni, TextBox1.Text, False)
                        MsgBox("Data byla exportována do textového souboru.", MsgBoxStyle.Information, "Export dat")
                    Else
                        Exit Sub
                    End If
                Else
                    My.Computer.FileSystem.WriteAllText(Umisteni, TextBox1.Text, False)
                    MsgBox("Data byla exportována do textového souboru.", MsgBoxStyle.Information, "Export dat")
                End If
            End If
            Exit Sub
        Catch
            MsgBox("Chyba při exportu dat.", MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    ''' <summary>
    ''' Napoveda is set before Form2.Show(), so it holds this button's letter when Form2 opens; the
    ''' two handlers below do the same with B and C.
    ''' </summary>
    Private Sub hGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hGen.Click
        Napoveda = "A"
        Form2.Show()
    End Sub

    Private Sub hPreAOI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hPreAOI.Click
        Napoveda = "B"
        Form2.Show()
    End Sub

    Private Sub hGenAOI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hGenAOI.Click
        Napoveda = "C"
        Form2.Show()
    End Sub
End Class
