Public Class Form1
    Dim Version As String = "Version 0.05 22JUK22"
    Public thisdate As Date = Today 'Standard Date et al for File header, everywhere
    Public crlf As String = vbCrLf  'standard carriage return/line feed for Notes box


    Private Sub Main()
        'Initialization code for this program
        'Strictly optional once Form has been added
        Label16.Text = Version
    End Sub
    ''' <summary>
    ''' End stops the program at once, without raising the form's closing events.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        End
    End Sub
    Dim RowsNeeded As Integer 'Number of rows of bricks
    Dim BrickRowWidth As Decimal 'Total width of a row of bricks
    Dim MaxHeight As Decimal 'Maximum height of Wall
    Dim SubstrateThickness As Decimal 'Height of substrate
    Dim HorizontalMortarThickness As Decimal 'Uniform width of mortar between bricks in a row
    Dim VerticalMortarThickness As Decimal 'Uniform width of mortar between bricks in a column
    Dim BrickWidth As Decimal 'Nominal width of brick
    Dim BrickMinimumWidth As Decimal 'Minimum width brick
    Dim BrickMaximumWidth As Decimal 'Maximum widthbrick
    Dim BrickThickness As Decimal 'Brick thickness
    Dim ErrorFlag As Boolean 'true if an error has been detected
    Dim RaggedLeft As Boolean 'True if bricks are ragged on left.  False implies Ragged Right
    Dim BrickCount As Integer 'Number of bricks to be created
    Dim BrickCountInRow As Integer 'Number of bricks to be created on the current row
    Dim OFID As String 'Name of the output file for OpenSCAD Cube creation
    Dim RowYOffset As Decimal 'distance from substrate top to (new) top of mortar at the beginning of the new top row
    Dim BrickHorizontalOffset As Decimal 'Percentage of horiontal offset between adjacent rows
    Dim leftedge As Decimal 'Horizontal start point on the current row
    Dim ThisWidth As Decimal 'Horizontal width of this manufactured brick
    Dim ThisLength As Decimal 'Vertical length of this manufactured brick
    Dim ThisThickness As Decimal 'Depth of this manufactured brick
    Dim ThisHorizontalOffset As Decimal 'Horizontal shift between bricks
    Dim BrickHeight As Decimal 'vertical height of a brick
    Dim BrickOrdinalPosition As Integer 'Order sequence of the brick on the row
    Dim BrickOddOrEven As Integer ' 1 if a staggered row is odd, 0 indicates the row is even
    Dim OffsetFlag As Integer '1 if the first row should be offset, 0 if the first row should not be offset
    Private Function OddOrEven(ByVal num)
        ' Simple function which returns 1 if num is odd
        ' Returns 0 if num is even.  Nice for staggering bricks
        If num Mod 2 = 0 Then
            Return 0
        Else
            Return 1
        End If
    End Function


  

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'Edit data entered on the form and then Generate bricks based on that data
        'Output is placed in the associated file as OpenSCAD Cubes
        'Data entered is everything in theform beginning with TextBox or CheckBox
        'Data is saved on a file named *.CFG using Button4_Click and can be re-loaded with Button3_Click

        ErrorFlag = False
        If IsNumeric(TextBox1.Text) = True Then
            BrickRowWidth = TextBox1.Text
        Else
            MsgBox("ERROR: Brick Row Width value is not numeric.")
            ErrorFlag = True
            TextBox1.Focus()
        End If

        If IsNumeric(TextBox2.Text) = True Then
            ' RowsNeeded is an Integer, so a fractional entry is rounded, for example 4.6 becomes
            ' 5.
            RowsNeeded = TextBox2.Text
        Else
            MsgBox("ERROR: Number of Rows value is not numeric.")
            ErrorFlag = True
            TextBox2.Focus()
        End If

        If IsNumeric(TextBox3.Text) = True Then
            SubstrateThickness = TextBox3.Text
        Else
            MsgBox("ERROR: Substrate Thickness value is not numeric.")
            ErrorFlag = True
            TextBox3.Focus()
        End If

        If IsNumeric(TextBox4.Text) = True Then
            HorizontalMortarThickness = TextBox4.Text
        Else
            MsgBox("ERROR: Horizontal Mortar Width value is not numeric.")
            ErrorFlag = True
            TextBox4.Focus()
        End If

        If IsNumeric(TextBox5.Text) = True Then
            ' The range 0.20 to 0.80 is inclusive. An out-of-range value is still stored, but
            ' ErrorFlag blocks generation.
            If CDec(TextBox5.Text) < 0.2 Then
                MsgBox("ERROR: Brick Horizontal Offset value is less than 0.20")
                ErrorFlag = True
                TextBox5.Focus()
            End If

            If CDec(TextBox5.Text) > 0.8 Then
                MsgBox("ERROR: Brick Horizontal Offset value is greater than 0.80")
                ErrorFlag = True
                TextBox5.Focus()
            End If
            BrickHorizontalOffset = TextBox5.Text
        Else
            MsgBox("ERROR: Brick Horizontal Offset value is not numeric.")
            ErrorFlag = True
            TextBox5.Focus()
        End If

        If IsNumeric(TextBox6.Text) = True Then
            BrickMinimumWidth = TextBox6.Text
        Else
            MsgBox("ERROR: Brick Minimum Width value is not numeric.")
            ErrorFlag = True
            TextBox6.Focus()
        End If

        If IsNumeric(TextBox7.Text) = True Then
            BrickMaximumWidth = TextBox7.Text
        Else
            MsgBox("ERROR: Brick Maximum Width value is not numeric.")
            ErrorFlag = True
            TextBox7.Focus()
        End If

        If IsNumeric(TextBox8.Text) = True Then
            BrickHeight = TextBox8.Text
        Else
            MsgBox("ERROR: Brick Height value is not numeric.")
            ErrorFlag = True
            TextBox8.Focus()
        End If

        If IsNumeric(TextBox10.Text) = True Then
            BrickThickness = TextBox10.Text
        Else
            MsgBox("ERROR: Minimum Brick Thickness value is not numeric.")
            ErrorFlag = True
            TextBox10.Focus()
        End If

        If IsNumeric(TextBox11.Text) = True Then
            VerticalMortarThickness = TextBox11.Text
        Else
            MsgBox("ERROR: Vertical Mortar Thickness value is not numeric.")
            ErrorFlag = True
            TextBox11.Focus()
        End If

        If CheckBox3.Checked = True Then
            OffsetFlag = 1
        Else
            OffsetFlag = 0
        End If

        ' Every field is checked before this point, so each bad entry shows its own message, and
        ' focus ends on the last bad field.
        If ErrorFlag = False Then
            Notes.Text = ""
            BrickCount = 0
            ' This average is read only for the first brick of shifted rows. For example, min 2.0
            ' and max 3.0 give 2.5.
            BrickWidth = ((BrickMinimumWidth + BrickMaximumWidth) / 2.0) 'Average value usually not used

            SaveFileDialog1.OverwritePrompt = True
            SaveFileDialog1.FileName = "*.SCAD"
            SaveFileDialog1.Filter = "OpenSCAD File | *.SCAD |All Files| *.*"

            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                OFID = SaveFileDialog1.FileName

                ' File number 1 is also used by the save and load handlers. Each of them closes it
                ' before returning.
                FileOpen(1, OFID, OpenMode.Output) 'Open Output file before entering Loops above

                'Output the file header lines
                PrintLine(1, "//Processing Bricks " & Today & " " & TimeOfDay)
                PrintLine(1, "//")
                PrintLine(1, "//Brick Row Width = " & BrickRowWidth)
                PrintLine(1, "//Number of Rows = " & RowsNeeded)
                PrintLine(1, "//Substrate Thickness = " & SubstrateThickness)
                PrintLine(1, "//Brick Minimum Width = " & BrickMinimumWidth)
                PrintLine(1, "//Brick Maximum Width = " & BrickMaximumWidth)
                PrintLine(1, "//Brick Height = " & BrickHeight)
                PrintLine(1, "//Brick Thickness = " & BrickThickness)
                PrintLine(1, "//Horizontal Mortar Thickness = " & HorizontalMortarThickness)
                PrintLine(1, "//Brick Horizontal Offset = " & BrickHorizontalOffset)
                PrintLine(1, "//Vertical Mortar Thickness  = " & VerticalMortarThickness)
                PrintLine(1, "//Bricks Ragged Left = " & CheckBox2.Checked)
                PrintLine(1, "//First Row Offset = " & CheckBox3.Checked)
                PrintLine(1, "//Bricks Ragged Right = " & CheckBox1.Checked)
                PrintLine(1, "//")

                'Generate constant OpenSCAD parameters
                PrintLine(1, "brickthickness=" & BrickThickness.ToString(CultureInfo.InvariantCulture) & ";")
                PrintLine(1, "brickrowwidth = " & BrickRowWidth.ToString(CultureInfo.InvariantCulture) & ";")

                'Generate some required variables to get processing started
                RowYOffset = 0.0 - BrickHeight - VerticalMortarThickness
                RaggedLeft = CheckBox2.Checked

                'Add an outer brace for the Difference function
                PrintLine(1, "difference()")
                PrintLine(1, "{")
                PrintLine(1, "union ()")
                PrintLine(1, "{")
                ' The base height reaches exactly the top of the last row: (rows - 1) * (height +
                ' mortar) + height. With the defaults, 3 * 0.87 + 0.58 = 3.19, which matches
                ' MaxHeight for 4 rows.
                PrintLine(1, "{cube([" & BrickRowWidth.ToString(CultureInfo.InvariantCulture) & ", " & (((RowsNeeded - 1) * (BrickHeight + VerticalMortarThickness)) + BrickHeight).ToString(CultureInfo.InvariantCulture) & ", " & SubstrateThickness.ToString(CultureInfo.InvariantCulture) & "]);}")

                PrintLine(1, "")


                For i As Integer = 1 To RowsNeeded
                    RowYOffset += BrickHeight + VerticalMortarThickness

                    PrintLine(1, "")
                    PrintLine(1, "")
                    PrintLine(1, "")
                    PrintLine(1, "//Row Number " & i)
                    PrintLine(1, "//  RowYOffset = " & RowYOffset)

                    leftedge = 0 'let left edge start at the beginning for bricks to be created
                    BrickOrdinalPosition = 0
                    BrickCountInRow = 0 'Set bricks in this row = 0
                    Do While leftedge < BrickRowWidth
                        BrickOrdinalPosition += 1 'Increase the ordinal position of the brick on the row
                        BrickCountInRow += 1 'increase bricks in this row
                        ' Rnd returns a Single from 0 up to but not including 1, so widths run
                        ' from the minimum up to just under the maximum. The math passes through
                        ' Single, so the result carries Single precision. If min equals max, as in
                        ' the defaults, every brick has the same width.
                        ThisWidth = BrickMinimumWidth + Rnd() * (BrickMaximumWidth - BrickMinimumWidth)
                        ThisLength = BrickHeight
                        ThisThickness = BrickThickness
                        ThisHorizontalOffset = HorizontalMortarThickness
                        ' With OffsetFlag 0, odd rows give 1 and keep their first brick at zero,
                        ' while even rows get the shift below. Checking CheckBox3 swaps which rows
                        ' are shifted. i + OffsetFlag is never below 1, so Mod never sees a
                        ' negative number.
                        BrickOddOrEven = OddOrEven(i + OffsetFlag)

                        If BrickOddOrEven = 1 Then 'indicates the brick should be ragged
                            If RaggedLeft Then
                                'do nothing nothing
                            Else
                                'Do nothing
                            End If
                        Else

                            ' Only the first brick of a shifted row changes. Ragged left moves the
                            ' start point right and leaves a gap. Otherwise the first brick is cut
                            ' short. With offset 0.5 and BrickWidth 2.33, either value is 0.5 *
                            ' 2.33 = 1.165.
                            If BrickCountInRow = 1 Then 'This is the first brick in the row.  Shift it to the right by 1/2.
                                If RaggedLeft Then
                                    leftedge = (1.0 - BrickHorizontalOffset) * BrickWidth 'the initial left edge should be set for the subsequent loops
                                Else
                                    'Do on i = one and right check box check box selected
                                    ThisWidth = (1.0 - BrickHorizontalOffset) * BrickWidth 'The Nominal SCALE width 2.033 plus a horizontal mortar of 1/2 scale width
                                End If
                            End If
                        End If

                        PrintLine(1, "")

                        'Create This Brick Use OpenSCAD Cubes as the simplest way to do this

                        If leftedge + ThisWidth > BrickRowWidth Then
                            If CheckBox1.Checked = False Then
                                ThisWidth = BrickRowWidth - leftedge 'Truncate brick on the right to fit
                            End If
                        End If

                        'Create next brick
                        'Print a Cube statement to generate a brick 
                        PrintLine(1, "translate([" & leftedge.ToString(CultureInfo.InvariantCulture) & ", " & RowYOffset.ToString(CultureInfo.InvariantCulture) & ", 0.00])")
                        PrintLine(1, "   {cube([" & ThisWidth.ToString(CultureInfo.InvariantCulture) & ", " & ThisLength.ToString(CultureInfo.InvariantCulture) & ", " & ThisThickness.ToString(CultureInfo.InvariantCulture) & "]);}")

                        ' The loop ends only because this step is positive. A minimum width and
                        ' mortar both of zero would keep leftedge at 0 and the loop would never
                        ' end.
                        leftedge = leftedge + ThisWidth + ThisHorizontalOffset 'Adjust the left edge by one real brick width plus the Horizontal Mortar width
                        BrickCount += 1 'Count another generated (manufactured) brick

                    Loop

                    ' This is overwritten on every row, so after the loop it holds the top of the
                    ' last row. With zero rows it keeps its earlier value.
                    MaxHeight = RowYOffset + ThisLength 'stash the maximum height of the structure

                Next

                ' Need to terminate the union construct with a brace

                PrintLine(1, "}") 'terminate the union brace

                If CheckBox4.Checked Then
                    'Selected to bevel the left end
                    PrintLine(1, "   //left bevel")
                    ' rotate([90,0,0]) turns the extrude direction to -Y, so translating to
                    ' MaxHeight makes the cut span Y from MaxHeight down to 0. The triangle has
                    ' legs of BrickThickness at the X = 0 corner.
                    PrintLine(1, "   translate([0," & MaxHeight.ToString(CultureInfo.InvariantCulture) & ", 0])")
                    PrintLine(1, "            rotate([90, 0, 0])")
                    PrintLine(1, "            linear_extrude(" & MaxHeight.ToString(CultureInfo.InvariantCulture) & ")")
                    PrintLine(1, "            polygon(points =[[0, 0],[" & BrickThickness.ToString(CultureInfo.InvariantCulture) & ",0],[0," & BrickThickness.ToString(CultureInfo.InvariantCulture) & "],[0, 0]]);")

                End If

                If CheckBox5.Checked Then
                    'Selected to bevel the right end
                    PrintLine(1, "   //right bevel")
                    ' This mirrors the left bevel at X = brickrowwidth, using the OpenSCAD
                    ' variable written near the top of the file. Renaming that variable breaks
                    ' this line.
                    PrintLine(1, "   translate([brickrowwidth, " & MaxHeight.ToString(CultureInfo.InvariantCulture) & ", 0])")
                    PrintLine(1, "            rotate([90,-90, 0])")
                    PrintLine(1, "            linear_extrude(" & MaxHeight.ToString(CultureInfo.InvariantCulture) & ")")
                    PrintLine(1, "            polygon(points =[[0, 0],[" & BrickThickness.ToString(CultureInfo.InvariantCulture) & ",0],[0," & BrickThickness.ToString(CultureInfo.InvariantCulture) & "],[0, 0]]);")
                End If

                PrintLine(1, "}") 'terminate the difference with the bevel cut out

                ' All Done
                FileClose(1)
                Notes.Text = Notes.Text & crlf & "Brick Count = " & BrickCount
                Notes.Text = Notes.Text & crlf & "Process completed"
            End If ' You did not press OK on the dialog box to get the File name
        Else
            ' Some form of error was detected 
            Notes.Text = Notes.Text & "Process Aborted due to data entry errors"
        End If 'Error Check
    End Sub


    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label16.Text = Version 'Place Version on Form
    End Sub

    Private Sub Label17_Click(sender As Object, e As EventArgs) Handles Label17.Click

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        'Save the Current Data to a file with a filename selected from the Save File Dialog box

        SaveFileDialog1.OverwritePrompt = False
        SaveFileDialog1.FileName = "*.CFG"
        SaveFileDialog1.Filter = "Configuration File | *.CFG |All Files| *.*"

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            'We have a real file name ready to save
            OFID = SaveFileDialog1.FileName
            FileOpen(1, OFID, OpenMode.Output) 'Open Output file before entering Loops set up for saving

            'Let the User know we are about to create the file
            Notes.Text = ""

            ' STEP 1: Save all the changeable TextBox objects
            Dim CheckLen As String
            ' Notes is a TextBox too. It is skipped so that the log is not saved as a setting.
            For Each ctrl As TextBox In Controls.OfType(Of TextBox)()

                If ctrl.Name = "Notes" Then
                    Continue For
                End If

                CheckLen = ctrl.Text
                ' An empty box is written as the word NULL, and loading puts that word back into
                ' the box as its text.
                If Len(CheckLen) = 0 Then
                    CheckLen = "NULL"
                End If
                ' Each line has the form Name|Value. The loader splits at the first "|", so a
                ' control name must never contain one.
                PrintLine(1, ctrl.Name & "|" & CheckLen)

            Next ctrl

            ' STEP 2: Save all the changeable CheckBox objects
            For Each ctrl As CheckBox In Controls.OfType(Of CheckBox)()
                If ctrl.Checked Then
                    CheckLen = "Checked"
                Else
                    CheckLen = "Unchecked"
                End If
                PrintLine(1, ctrl.Name & "|" & CheckLen)
            Next ctrl

            Notes.Text = "Parameters Saved to " & OFID

            'All Done
            FileClose(1)

        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        'Load the saved Data from a file with a filename selected from the Open File Dialog box

        Dim cv1 As String
        cv1 = "" 'set up content return as empty
        Dim cv2 As String
        cv2 = "" 'set up key=value paor as empty


        Dim cv3 As String
        cv3 = "" 'Set up the key value for the key=value pair to empty
        Dim CheckObject As String ' TextBox or Checkbox
        Dim DelimChar As String
        DelimChar = "|"
        Dim ObjectName As String 'Identify a TextBox or CheckBox
        ObjectName = ""
        Dim ip As Integer 'A pointer to the location of a relative position with an input line
        Dim BadParameterFlag As Boolean
        BadParameterFlag = False

        OpenFileDialog1.FileName = "*.CFG"
        OpenFileDialog1.Filter = "Configuration File | *.CFG |All Files| *.*"
        OpenFileDialog1.DefaultExt = "CFG"
        OpenFileDialog1.AddExtension = True

        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        OFID = OpenFileDialog1.FileName 'Get the file name chosen by the user for the Configuration File

        FileOpen(1, OFID, OpenMode.Input)

        Do Until EOF(1) 'We have to rely on graceful closes only

            cv1 = LineInput(1) 'Get your data into the variable 1 as a single record string and parse that string.

            ip = InStr(cv1, DelimChar) 'Find the key value pair

            ' The key is everything before the first "|", and the value is up to 999 characters
            ' after it.
            If ip > 0 Then
                cv2 = Mid(cv1, 1, ip - 1)
                cv3 = Mid(cv1, ip + 1, 999) 'Finds the value after the key
            Else
                MsgBox("Illegal Configuration Input Line" & cv1)
            End If 'ip>0 Locate the DelimChar


            ' The type is taken from the name prefix. A name that matches no control on the form
            ' is ignored.
            If Mid(cv2, 1, 7) = "TextBox" Then
                CheckObject = "TextBox"
                For Each ctrl As TextBox In Controls.OfType(Of TextBox)()
                    ObjectName = ctrl.Name
                    If ObjectName = cv2 Then
                        ctrl.Text = cv3
                    End If
                Next ctrl ' textBox name replacement steps
            End If 'Update the TextBox field

            If Mid(cv2, 1, 8) = "CheckBox" Then
                CheckObject = "Checkbox"
                For Each ctrl As CheckBox In Controls.OfType(Of CheckBox)()
                    ObjectName = ctrl.Name
                    If ObjectName = cv2 Then
                        ' Any value other than Checked or Unchecked leaves the box as it was.
                        If cv3 = "Checked" Then
                            ctrl.Checked = True
                        End If
                        If cv3 = "Unchecked" Then
                            ctrl.Checked = False
                        End If
                    End If

                Next ctrl ' checkbox update

            End If ' Process a Checkbox

            Notes.Text = "Parameters Reloaded"

        Loop 'Until EOF  MUST CONTINUE IN ORDER TO PROCESS THE FILE

        FileClose(1)

    End Sub

  

    Private Sub Notes_TextChanged(sender As Object, e As EventArgs) Handles Notes.TextChanged

    End Sub

    ''' <summary>
    ''' These values match the designer's initial values. Min and max width are both 2.33, which
    ''' gives bricks of equal width.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        'Restore all of the variable form parameters back to their default values too
        'simulate reading the data from a standard CFG file

        TextBox1.Text = "10"
        TextBox2.Text = "4"
        TextBox3.Text = Format(0.60, "0.00")
        TextBox6.Text = Format(2.33, "0.00")
        TextBox7.Text = Format(2.33, "0.00")
        TextBox8.Text = Format(0.58, "0.00")
        TextBox10.Text = Format(0.87, "0.00")
        TextBox4.Text = Format(0.29, "0.00")
        TextBox11.Text = Format(0.29, "0.00")
        TextBox5.Text = Format(0.50, "0.00")

        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False

        Notes.Text = "Default Parameters Restored"

    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub

 

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged

    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

    End Sub

 

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged

    End Sub


    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

End Class
