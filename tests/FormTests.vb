''' <summary>
''' Uses Form1 as the program does: fields are set through its Controls and buttons are pressed.
''' The modal dialogs are answered by a Timer that ticks inside their message loop.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own randomly named temp folder; the constructor creates it and Dispose
    ''' deletes it with everything the form wrote into it.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Form As New Bricks1.Form1()
    Private ReadOnly Messages As New List(Of String)
    Private WithEvents Answerer As New Timer With {.Interval = 50}
    Private FileAnswer As String 'File name for the next file dialog, Nothing to cancel it
    Private DialogCount As Integer 'File dialogs seen

    Public Sub New()
        Directory.CreateDirectory(Folder)
        ' The form is shown so that its controls exist as a live window; Answerer_Tick skips it
        ' when it walks the open forms.
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answerer.Dispose()
        Form.Dispose()
        ' The folder is deleted last, after the timer and form are disposed, and recursively,
        ' because tests leave .scad and .cfg files in it.
        Directory.Delete(Folder, True)
    End Sub

    Private Sub SetText(name As String, value As String)
        ' The string indexer searches only the form's direct children by Name, so every field the
        ' tests touch must sit directly on Form1.
        Form.Controls(name).Text = value
    End Sub

    Private Sub Check(name As String)
        CType(Form.Controls(name), CheckBox).Checked = True
    End Sub

    Private Function Notes() As String
        Return Form.Controls("Notes").Text
    End Function

    Private Sub Press(button As String, Optional fileName As String = Nothing)
        ' FileAnswer and the timer are set before the click because PerformClick blocks until the
        ' handler returns, including any modal dialogs it opens. Their nested message loop is
        ' where the ticks arrive. Stopping the timer afterwards keeps stray ticks from answering
        ' later dialogs.
        FileAnswer = fileName
        Answerer.Start()
        CType(Form.Controls(button), Button).PerformClick()
        Answerer.Stop()
    End Sub

    Private Sub Answerer_Tick(sender As Object, e As EventArgs) Handles Answerer.Tick
        ' OpenForms is copied with ToList because clicking a dialog button closes it, which would
        ' change the collection during the loop.
        For Each shown As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If shown Is Form OrElse Not shown.Visible Then Continue For
            Dim answer As String
            ' A message box is recognised by its form class name, and its text is read from a
            ' private field by reflection so tests can assert on it.
            If shown.GetType().Name = "MessageBoxForm" Then
                Messages.Add(shown.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(shown))
                answer = "OK"
            Else
                ' Any other visible form besides Form1 is taken to be a file dialog.
                DialogCount += 1
                If FileAnswer Is Nothing Then
                    answer = "Cancel"
                Else
                    ' The first combo box whose text starts with "*" gets the full path inside the
                    ' test folder. Typing a full path makes the dialog use that folder whatever
                    ' its current directory is.
                    FindAll(shown).OfType(Of ComboBox)().First(Function(c) c.Text.StartsWith("*")).Text = Path.Combine(Folder, FileAnswer)
                    answer = If(shown.Text = "Open", "Open", "Save")
                End If
            End If
            ' First throws if no button has the answer's text, which fails the test instead of
            ' leaving the dialog open.
            FindAll(shown).OfType(Of Button)().First(Function(b) b.Text = answer).PerformClick()
        Next
    End Sub

    ''' <summary>Runs the steps with a comma as decimal separator, as on a German system.</summary>
    Private Shared Sub WithCommaDecimals(steps As Action)
        ' The previous culture is restored in Finally so a failing step cannot leave de-DE on the
        ' thread for later tests.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            steps()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    Private Shared Function FindAll(parent As Control) As IEnumerable(Of Control)
        ' Walks the tree depth first and yields each control before its own descendants, so
        ' controls nested in panels of a dialog are found too.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) FindAll(c).Prepend(c))
    End Function

    ''' <summary>Each row of the .SCAD file as "y: x/width x/width ...", numbers as Val reads them.</summary>
    Private Function Rows(fileName As String) As List(Of String)
        Dim result As New List(Of String)
        Dim lines = File.ReadAllLines(Path.Combine(Folder, fileName))
        For n As Integer = 0 To lines.Length - 1
            ' Each "translate([x, y, z])" line is taken to be followed by its cube line. Splitting
            ' on "[" and "," puts x at index 1 and y at index 2 of the position, and the width at
            ' index 1 of the size. For example, "translate([2.62, 0.00, 0.00])" then "{cube([2.33,
            ' ...])" gives "0: 2.62/2.33".
            If lines(n).StartsWith("translate([") Then
                Dim position = lines(n).Split("["c, ","c)
                Dim size = lines(n + 1).Split("["c, ","c)
                Dim y = Val(position(2)) & ":"
                ' A new row entry starts only when y differs from the previous brick's y, so
                ' bricks must appear row by row.
                If result.Count = 0 OrElse Not result.Last().StartsWith(y) Then result.Add(y)
                result(result.Count - 1) &= " " & Val(position(1)) & "/" & Val(size(1))
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' With 2-wide bricks and 0.5 of mortar, row one has bricks at x 0, 2.5 and 5. Row two sits at
    ''' y 1.5, which is the brick height 1 plus the 0.5 mortar.
    ''' </summary>
    Private Sub EnterSmallWall()
        SetText("TextBox1", "7") 'Brick Row Width
        SetText("TextBox2", "2") 'Number of Rows
        SetText("TextBox3", "0.5") 'Substrate Thickness
        SetText("TextBox4", "0.5") 'Horizontal Mortar Width
        SetText("TextBox5", "0.5") 'Brick Horizontal Offset Ratio
        SetText("TextBox6", "2") 'Brick Minimum Width
        SetText("TextBox7", "2") 'Brick Maximum Width
        SetText("TextBox8", "1") 'Brick Height
        SetText("TextBox10", "1") 'Brick Thickness
        SetText("TextBox11", "0.5") 'Vertical Mortar Height
    End Sub

    <Fact>
    Public Sub StartsIntoBricksAndClickToExitEndsIt()
        Form.Dispose() 'Its window is named Bricks too
        ' Letting queued messages run gives the disposal time to remove its window before xdotool
        ' searches by name.
        Application.DoEvents()
        Dim program = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Bricks1.exe") & """") With {.UseShellExecute = False})
        Try
            ' xdotool waits for a window titled exactly "Bricks", focuses it and sends a space.
            ' The test then requires the program to exit on its own with code 0.
            Dim keys = Process.Start(New ProcessStartInfo("xdotool", "search --sync --name ^Bricks$ windowfocus --sync key space") With {.UseShellExecute = False})
            Assert.True(keys.WaitForExit(60000))
            Assert.True(program.WaitForExit(30000))
            Assert.Equal(0, program.ExitCode)
        Finally
            ' A program still running after a failed assertion is killed so it does not outlive
            ' the test.
            If Not program.HasExited Then program.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub GenerateWritesTheWall()
        EnterSmallWall()
        Press("Button2", "wall.scad")

        Dim text = File.ReadAllText(Path.Combine(Folder, "wall.scad"))
        Assert.Contains("//Brick Row Width = 7" & vbCrLf & "//Number of Rows = 2" & vbCrLf & "//Substrate Thickness = 0.5" & vbCrLf, text)
        Assert.Contains("brickrowwidth = 7;" & vbCrLf, text)
        ' The substrate depth 2.5 is the top of the second row, 1.5 + 1.
        Assert.Contains("{cube([7, 2.5, 0.5]);}", text)
        Assert.DoesNotContain("bevel", text)
        'The second row is shifted: its first brick is cut to (1 - 0.5) x 2 and its last to the row width
        Assert.Equal({"0: 0/2 2.5/2 5/2", "1.5: 0/1 1.5/2 4/2 6.5/0.5"}, Rows("wall.scad"))
        ' Seven bricks are three in the first row and four in the second.
        Assert.Equal(vbCrLf & "Brick Count = 7" & vbCrLf & "Process completed", Notes())
    End Sub

    <Fact>
    Public Sub GenerateWritesPointDecimalsWhereCommaIsTheSeparator()
        WithCommaDecimals(Sub()
                              ' Defaults are restored and the wall is generated under de-DE. The
                              ' assertions below need period decimals in the file and no error
                              ' message.
                              Press("Button5")
                              Press("Button2", "wall.scad")
                          End Sub)

        Assert.Empty(Messages)
        Dim text = File.ReadAllText(Path.Combine(Folder, "wall.scad"))
        ' The numbers trace back to the defaults. The depth is 4 rows of 0.58 plus 3 mortar gaps
        ' of 0.29, which gives 3.19. The second brick starts at 2.33 + 0.29 = 2.62.
        Assert.Contains("{cube([10, 3.19, 0.60]);}", text)
        Assert.Contains("translate([2.62, 0.00, 0.00])" & vbCrLf & "   {cube([2.33, 0.58, 0.87]);}", text)
    End Sub

    ''' <summary>
    ''' Each case checks one box on the small wall. It checks how the first and second rows are then
    ''' placed and cut against the unchecked layout.
    ''' </summary>
    <Theory>
    <InlineData("CheckBox2", "0: 0/2 2.5/2 5/2", "1.5: 1/2 3.5/2 6/1")>
    <InlineData("CheckBox3", "0: 0/1 1.5/2 4/2 6.5/0.5", "1.5: 0/2 2.5/2 5/2")>
    <InlineData("CheckBox1", "0: 0/2 2.5/2 5/2", "1.5: 0/1 1.5/2 4/2 6.5/2")>
    Public Sub GenerateShiftsAndCutsBricksByTheBoxes(box As String, firstRow As String, secondRow As String)
        EnterSmallWall()
        Check(box)
        Press("Button2", "wall.scad")

        Assert.Equal({firstRow, secondRow}, Rows("wall.scad"))
    End Sub

    <Fact>
    Public Sub GenerateBevelsTheCheckedEdges()
        EnterSmallWall()
        Check("CheckBox4")
        Check("CheckBox5")
        Press("Button2", "wall.scad")

        Dim text = File.ReadAllText(Path.Combine(Folder, "wall.scad"))
        ' The left bevel is placed at x 0 and the right one at brickrowwidth, both at the wall's
        ' depth of 2.5.
        Assert.Contains("   //left bevel" & vbCrLf & "   translate([0,2.5, 0])" & vbCrLf, text)
        Assert.Contains("   //right bevel" & vbCrLf & "   translate([brickrowwidth, 2.5, 0])" & vbCrLf, text)
        Assert.Contains("            linear_extrude(2.5)" & vbCrLf & "            polygon(points =[[0, 0],[1,0],[0,1],[0, 0]]);", text)
    End Sub

    <Theory>
    <InlineData("TextBox1", "", "ERROR: Brick Row Width value is not numeric.")>
    <InlineData("TextBox5", "half", "ERROR: Brick Horizontal Offset value is not numeric.")>
    <InlineData("TextBox5", "0.19", "ERROR: Brick Horizontal Offset value is less than 0.20")>
    <InlineData("TextBox5", "0.81", "ERROR: Brick Horizontal Offset value is greater than 0.80")>
    Public Sub GenerateRefusesABadField(name As String, value As String, message As String)
        ' Only one field is spoiled, so the single expected message also shows that validation
        ' reports that field alone.
        SetText(name, value)
        Press("Button2", "wall.scad")

        Assert.Equal({message}, Messages)
        ' No file dialog was seen, so validation stops before the save dialog opens and no file is
        ' written.
        Assert.Equal(0, DialogCount)
        Assert.Empty(Directory.GetFiles(Folder))
        Assert.Equal("Process Aborted due to data entry errors", Notes())
    End Sub

    <Theory>
    <InlineData("0.20")>
    <InlineData("0.80")>
    Public Sub GenerateTakesTheOffsetBounds(value As String)
        ' 0.20 and 0.80 are accepted, so the offset range is inclusive at both ends.
        SetText("TextBox5", value)
        Press("Button2", "wall.scad")

        Assert.Empty(Messages)
        Assert.True(File.Exists(Path.Combine(Folder, "wall.scad")))
    End Sub

    <Fact>
    Public Sub SaveWritesEveryFieldAndBox()
        ' An empty field is saved as the word NULL.
        SetText("TextBox3", "")
        Check("CheckBox2")
        Press("Button4", "wall.cfg")

        Dim expected = {"TextBox1|10", "TextBox2|4", "TextBox3|NULL", "TextBox4|0.29", "TextBox5|0.50", "TextBox6|2.33",
                        "TextBox7|2.33", "TextBox8|0.58", "TextBox10|0.87", "TextBox11|0.29",
                        "CheckBox1|Unchecked", "CheckBox2|Checked", "CheckBox3|Unchecked", "CheckBox4|Unchecked", "CheckBox5|Unchecked"}
        ' Both sides are sorted because the test does not depend on the order in which the fields
        ' are saved.
        Assert.Equal(expected.OrderBy(Function(l) l), File.ReadAllLines(Path.Combine(Folder, "wall.cfg")).OrderBy(Function(l) l))
        Assert.Equal("Parameters Saved to " & Path.Combine(Folder, "wall.cfg"), Notes())
    End Sub

    <Fact>
    Public Sub LoadSetsTheNamedFieldsAndBoxes()
        Check("CheckBox1")
        ' CheckBox1 is checked beforehand so the load visibly unchecks it. "0,58" shows that the
        ' value text is copied verbatim, without parsing.
        File.WriteAllLines(Path.Combine(Folder, "wall.cfg"), {"TextBox1|12", "TextBox3|NULL", "TextBox8|0,58", "CheckBox1|Unchecked", "CheckBox4|Checked"})
        Press("Button3", "wall.cfg")

        Assert.Equal("12", Form.Controls("TextBox1").Text)
        Assert.Equal("NULL", Form.Controls("TextBox3").Text)
        Assert.Equal("0,58", Form.Controls("TextBox8").Text)
        Assert.False(CType(Form.Controls("CheckBox1"), CheckBox).Checked)
        Assert.True(CType(Form.Controls("CheckBox4"), CheckBox).Checked)
        Assert.Empty(Messages)
        Assert.Equal("Parameters Reloaded", Notes())
    End Sub

    <Fact>
    Public Sub LoadShowsALineWithoutBar()
        File.WriteAllLines(Path.Combine(Folder, "wall.cfg"), {"TextBox1=12"})
        Press("Button3", "wall.cfg")

        ' The message is the prefix and the bad line joined with no separator. The field keeps its
        ' default of 10.
        Assert.Equal({"Illegal Configuration Input LineTextBox1=12"}, Messages)
        Assert.Equal("10", Form.Controls("TextBox1").Text)
    End Sub

    <Fact>
    Public Sub RestoreSetsEveryFieldAndBoxToItsDefault()
        Dim fresh As Bricks1.Form1 = Nothing
        For Each field As TextBox In Form.Controls.OfType(Of TextBox)()
            field.Text = "9"
        Next
        For Each box As CheckBox In Form.Controls.OfType(Of CheckBox)()
            box.Checked = True
        Next
        WithCommaDecimals(Sub()
                              ' The fresh form is built under the same culture as the restore, so
                              ' its default texts are formatted the same way and can be compared
                              ' directly.
                              fresh = New Bricks1.Form1()
                              Press("Button5")
                          End Sub)

        ' Notes is skipped because the restore writes its status message there.
        For Each field As TextBox In Form.Controls.OfType(Of TextBox)().Where(Function(t) t.Name <> "Notes")
            Assert.Equal(fresh.Controls(field.Name).Text, field.Text)
        Next
        fresh.Dispose()
        For Each box As CheckBox In Form.Controls.OfType(Of CheckBox)()
            Assert.False(box.Checked)
        Next
        Assert.Equal("Default Parameters Restored", Notes())
    End Sub
End Class
