''' <summary>
''' Builds text for the box control from a range of whole X-Mod multipliers, a C-Mod value and three
''' Checked flags, in one of two layouts. Button1_Click writes a [ScreenOptionsMaster] section of
''' numbered Speed entries: the whole multipliers, any chosen half steps placed between them, then
''' 18 C values. Button2_Click writes plain name=value pairs for the same values. Both handlers run
''' the same chain of checks and compute the C values the same way, reading the text of x, y and
''' cmod as numbers through Visual Basic's implicit string conversion. Each click replaces the box's
''' previous contents, so the handlers share no state and may run in any order.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Each check stops at the first failure with a message box, so later steps can assume the
    ''' earlier checks passed. After the IsNumeric test, comparisons such as x.Text &gt; 100 convert
    ''' the text to Double rather than comparing it as a string.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A decimal point in either bound is refused before IsNumeric runs, because IsNumeric
        ' would accept text such as 1.5. The cmod text is not tested this way, so a fractional
        ' C-Mod is accepted and divided as is.
        If (x.Text.Contains(".")) Or (y.Text.Contains(".")) Then
              MsgBox("Soz, but you have to enter whole numbers (e.g. 1.5, 2.5, 3.5 is not possible)")
        ElseIf IsNumeric(x.Text) = False Or IsNumeric(y.Text) = False Or IsNumeric(cmod.Text) = False Then
            MsgBox("FFS, C-Mods and X-Mods have to be numbers :D")
        ElseIf x.Text = "" Or y.Text = "" Then
            MsgBox("You are required to have at least one x-mod")
        ElseIf x.Text > 100 Or y.Text > 100 Then
            MsgBox("Nobody uses X-Mods higher than 100 :P")
        Else
            ' String subtraction converts both texts to numbers, so bounds of 8 and 10 give 2, and
            ' a reversed range such as 5 to 3 gives -2 and is refused.
            If y.Text - x.Text < 0 Then
                If IsNumeric(x.Text) = False Then
                    MsgBox("FFS, C-Mods and X-Mods have to be numbers :D")
                ElseIf IsNumeric(y.Text) = False Then
                    MsgBox("FFS, C-Mods and X-Mods have to be numbers :D")
                Else
                    MsgBox("You want X-mods from " & x.Text & " to " & y.Text & "? - Not Possible ;)")
                End If
            ElseIf cmod.Text < 1 Then
                ' Together with the next branch, this keeps the C-Mod from 1 up to, but not
                ' including, 2000.
                MsgBox("Wtf, nobobdy uses C-Mods below 1?!, no seriously it could crash the program")

            ElseIf cmod.Text >= 2000 Then
                MsgBox("Yeh, like you can read C-Mods over 2000!, no seriously it could crash the program")

            Else
                Dim newLine As String = System.Environment.NewLine
                ' z holds the multiplier just before the next one to write. The loop adds one to
                ' it before each whole line, so x = 3 starts z at 2 and the first line written is
                ' 3x.
                Dim z As String = x.Text - 1
                ' Each C value is the C-Mod divided by a factor, rounded half away from zero and
                ' kept as text. The values are written from metric11 (factor 2.0) down to metric1
                ' (1.0), then from metric24 (0.9) down to metric18 (0.3), so they rise: a C-Mod of
                ' 500 gives 250, 263, 278 ... 500, 556 ... 1667.
                Dim metric18 As String = Math.Round(cmod.Text / 0.3, 0, MidpointRounding.AwayFromZero)
                Dim metric19 As String = Math.Round(cmod.Text / 0.4, 0, MidpointRounding.AwayFromZero)
                Dim metric20 As String = Math.Round(cmod.Text / 0.5, 0, MidpointRounding.AwayFromZero)
                Dim metric21 As String = Math.Round(cmod.Text / 0.6, 0, MidpointRounding.AwayFromZero)
                Dim metric22 As String = Math.Round(cmod.Text / 0.7, 0, MidpointRounding.AwayFromZero)
                Dim metric23 As String = Math.Round(cmod.Text / 0.8, 0, MidpointRounding.AwayFromZero)
                Dim metric24 As String = Math.Round(cmod.Text / 0.9, 0, MidpointRounding.AwayFromZero)
                Dim metric1 As String = Math.Round(cmod.Text / 1.0, 0, MidpointRounding.AwayFromZero)
                Dim metric2 As String = Math.Round(cmod.Text / 1.1, 0, MidpointRounding.AwayFromZero)
                Dim metric3 As String = Math.Round(cmod.Text / 1.2, 0, MidpointRounding.AwayFromZero)
                Dim metric4 As String = Math.Round(cmod.Text / 1.3, 0, MidpointRounding.AwayFromZero)
                Dim metric5 As String = Math.Round(cmod.Text / 1.4, 0, MidpointRounding.AwayFromZero)
                Dim metric6 As String = Math.Round(cmod.Text / 1.5, 0, MidpointRounding.AwayFromZero)
                Dim metric7 As String = Math.Round(cmod.Text / 1.6, 0, MidpointRounding.AwayFromZero)
                Dim metric8 As String = Math.Round(cmod.Text / 1.7, 0, MidpointRounding.AwayFromZero)
                Dim metric9 As String = Math.Round(cmod.Text / 1.8, 0, MidpointRounding.AwayFromZero)
                Dim metric10 As String = Math.Round(cmod.Text / 1.9, 0, MidpointRounding.AwayFromZero)
                Dim metric11 As String = Math.Round(cmod.Text / 2.0, 0, MidpointRounding.AwayFromZero)
                ' A string plus a number adds numerically in Visual Basic, so a range of 1 to 8
                ' gives 8 + 1 - 1 = 8 whole multipliers.
                Dim xModCount As String = y.Text + 1 - x.Text
                ' 18 is the number of C-Mod lines written below, from metric11 through metric18.
                ' So 1 to 8 gives 26; the half steps that the loop below writes are added after it,
                ' so 1 to 8 with x1.5 gives Speed=27.
                Dim metricsStart As String = 18 + xModCount
                ' Counts the half-step lines inserted so far. Each one is triggered by a different
                ' value of z, so there are at most three.
                Dim halfSteps As Integer = 0

                ' Assignment replaces whatever the box held. The Replace call after the loop finds
                ' this line by its exact text, so its format must stay in step with that call.
                box.Text = "[ScreenOptionsMaster]" & newLine & "# Player options" & newLine & "Speed=" & metricsStart & newLine & "SpeedDefault=mod," & cmod.Text

                ' A single-multiplier range writes one entry at index 1 and skips the loop, so no
                ' half step is added even when a flag is checked. With 4 to 4, the count is 19 and
                ' the C indices run from 2 to 19.
                If ((y.Text - x.Text) = "0") Or (x.Text = y.Text) Then
                    box.Text = box.Text & newLine & "Speed,1=mod," & x.Text & "x;name,x" & x.Text & ""
                ElseIf (x.Text = "") And (y.Text = "") Then
                   
                Else
                    ' The text in xModCount is converted to an Integer for the loop bound. Before
                    ' z is raised, z = 1 inserts x1.5 just before the x2 line, z = 2 inserts x2.5
                    ' before x3, and z = 3 inserts x3.5 before x4. A range starting at 2 still
                    ' gets x1.5 ahead of x2, while a range starting above 4 never gets a half
                    ' step.
                    For i As Integer = 1 To xModCount Step +1
                        ' The index is the pass number plus the half steps already inserted, which
                        ' keeps the entries consecutive: in 1 to 8 with x1.5, pass 3 writes x3 at
                        ' index 4.
                        Dim [iS] As String = CStr(i + halfSteps)
                        If (opf.Checked = True) And (z = 1) Then
                            box.Text = box.Text & newLine & "Speed," & [iS] & "=mod,1.5x;name,x1.5"
                            ' The text index is converted to a number, raised by one, and stored
                            ' as text again, so the whole multiplier that follows gets the next
                            ' index; halfSteps moves every later index up by one as well.
                            [iS] = [iS] + 1
                            halfSteps = halfSteps + 1
                        ElseIf (tpf.Checked = True) And (z = 2) Then
                            box.Text = box.Text & newLine & "Speed," & [iS] & "=mod,2.5x;name,x2.5"
                            [iS] = [iS] + 1
                            halfSteps = halfSteps + 1
                        ElseIf (trpf.Checked = True) And (z = 3) Then
                            box.Text = box.Text & newLine & "Speed," & [iS] & "=mod,3.5x;name,x3.5"
                            [iS] = [iS] + 1
                            halfSteps = halfSteps + 1
                        End If
                        ' z is text; adding 1 converts it to a number and back, so "1" becomes "2"
                        ' rather than "11".
                        z = z + 1
                        box.Text = box.Text & newLine & "Speed," & [iS] & "=mod," & z & "x;name,x" & z & ""
                    Next
                End If
                ' The count was written before the half steps were known, so they are added to it.
                box.Text = box.Text.Replace("Speed=" & metricsStart & newLine, "Speed=" & (metricsStart + halfSteps) & newLine)
          
                ' The C-Mod indices continue after the X-Mod lines, half steps included. For 1 to 8
                ' with x1.5 they run from 10 to 27.
                Dim counter As String = xModCount + 1 + halfSteps

                ' counter starts at xModCount + halfSteps + 1 and rises 17 times, so the last C
                ' index equals the corrected Speed count. Each entry repeats its value, for
                ' example Speed,10=mod,C250;name,C250 for a C-Mod of 500.
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric11 & ";name,C" & metric11 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric10 & ";name,C" & metric10 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric9 & ";name,C" & metric9 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric8 & ";name,C" & metric8 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric7 & ";name,C" & metric7 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric6 & ";name,C" & metric6 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric5 & ";name,C" & metric5 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric4 & ";name,C" & metric4 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric3 & ";name,C" & metric3 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric2 & ";name,C" & metric2 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric1 & ";name,C" & metric1 & ""
                counter = counter + 1
                ' After factor 1.0, the order continues with 0.9 down to 0.3, keeping the values
                ' in ascending order.
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric24 & ";name,C" & metric24 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric23 & ";name,C" & metric23 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric22 & ";name,C" & metric22 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric21 & ";name,C" & metric21 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric20 & ";name,C" & metric20 & ""
                counter = counter + 1
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric19 & ";name,C" & metric19 & ""
                counter = counter + 1
                ' The last and largest value is about 3.33 times the C-Mod, giving 1667 for 500.
                box.Text = box.Text & newLine & "Speed," & counter & "=mod,C" & metric18 & ";name,C" & metric18 & ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same checks as Button1_Click, then writes bare name=value pairs with no section
    ''' header and no indices.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If (x.Text.Contains(".")) Or (y.Text.Contains(".")) Then
            MsgBox("Soz, but you have to enter whole numbers (e.g. 2.5 is not possible)")
        ElseIf IsNumeric(x.Text) = False Or IsNumeric(y.Text) = False Or IsNumeric(cmod.Text) = False Then
            MsgBox("FFS, C-Mods and X-Mods have to be numbers :D")
        ElseIf x.Text = "" Or y.Text = "" Then
            MsgBox("You are required to have at least one x-mod")
        ElseIf x.Text > 100 Or y.Text > 100 Then
            MsgBox("Nobody uses X-Mods higher than 100 :P")
        Else
            If y.Text - x.Text < 0 Then
                If IsNumeric(x.Text) = False Then
                    MsgBox("FFS, C-Mods and X-Mods have to be numbers :D")
                ElseIf IsNumeric(y.Text) = False Then
                    MsgBox("FFS, C-Mods and X-Mods have to be numbers :D")
                Else
                    MsgBox("You want X-mods from " & x.Text & " to " & y.Text & "? - Not Possible ;)")
                End If
            ElseIf cmod.Text < 1 Then
                MsgBox("Wtf, nobobdy uses C-Mods below 1?!, no seriously it could crash the program")

            ElseIf cmod.Text >= 2000 Then
                MsgBox("Yeh, like you can read C-Mods over 2000!, no seriously it could crash the program")

            Else
                Dim newLine As String = System.Environment.NewLine
                ' As in Button1_Click, z starts one below the first multiplier, and the C values
                ' use the same factors and order.
                Dim z As String = x.Text - 1
                Dim metric18 As String = Math.Round(cmod.Text / 0.3, 0, MidpointRounding.AwayFromZero)
                Dim metric19 As String = Math.Round(cmod.Text / 0.4, 0, MidpointRounding.AwayFromZero)
                Dim metric20 As String = Math.Round(cmod.Text / 0.5, 0, MidpointRounding.AwayFromZero)
                Dim metric21 As String = Math.Round(cmod.Text / 0.6, 0, MidpointRounding.AwayFromZero)
                Dim metric22 As String = Math.Round(cmod.Text / 0.7, 0, MidpointRounding.AwayFromZero)
                Dim metric23 As String = Math.Round(cmod.Text / 0.8, 0, MidpointRounding.AwayFromZero)
                Dim metric24 As String = Math.Round(cmod.Text / 0.9, 0, MidpointRounding.AwayFromZero)
                Dim metric1 As String = Math.Round(cmod.Text / 1.0, 0, MidpointRounding.AwayFromZero)
                Dim metric2 As String = Math.Round(cmod.Text / 1.1, 0, MidpointRounding.AwayFromZero)
                Dim metric3 As String = Math.Round(cmod.Text / 1.2, 0, MidpointRounding.AwayFromZero)
                Dim metric4 As String = Math.Round(cmod.Text / 1.3, 0, MidpointRounding.AwayFromZero)
                Dim metric5 As String = Math.Round(cmod.Text / 1.4, 0, MidpointRounding.AwayFromZero)
                Dim metric6 As String = Math.Round(cmod.Text / 1.5, 0, MidpointRounding.AwayFromZero)
                Dim metric7 As String = Math.Round(cmod.Text / 1.6, 0, MidpointRounding.AwayFromZero)
                Dim metric8 As String = Math.Round(cmod.Text / 1.7, 0, MidpointRounding.AwayFromZero)
                Dim metric9 As String = Math.Round(cmod.Text / 1.8, 0, MidpointRounding.AwayFromZero)
                Dim metric10 As String = Math.Round(cmod.Text / 1.9, 0, MidpointRounding.AwayFromZero)
                Dim metric11 As String = Math.Round(cmod.Text / 2.0, 0, MidpointRounding.AwayFromZero)
                Dim xModCount As String = y.Text + 1 - x.Text

                ' The box is cleared first so the loop can tell the first line, written without a
                ' leading newline, from the lines after it.
                box.Text = ""

                ' With a range of 3 to 5, the loop writes x3=x3, x4=x4 and x5=x5.
                For i As Integer = 1 To xModCount Step +1
                    If box.Text = "" Then
                        z = z + 1
                        box.Text = box.Text & "x" & z & "=x" & z
                    Else
                        z = z + 1
                        box.Text = box.Text & newLine & "x" & z & "=x" & z
                    End If

                Next
                ' Half steps are appended after all the whole multipliers, whatever the range. In
                ' Button1_Click, by contrast, they are inserted only where the range passes them.
                If opf.Checked = True Then
                    box.Text = box.Text & newLine & "x1.5=x1.5"
                End If
                If tpf.Checked = True Then
                    box.Text = box.Text & newLine & "x2.5=x2.5"
                End If
                If trpf.Checked = True Then
                    box.Text = box.Text & newLine & "x3.5=x3.5"
                End If
                ' The 18 C pairs follow in rising order, for example C250=C250 through C1667=C1667
                ' for a C-Mod of 500.
                box.Text = box.Text & newLine & "C" & metric11 & "=C" & metric11
                box.Text = box.Text & newLine & "C" & metric10 & "=C" & metric10
                box.Text = box.Text & newLine & "C" & metric9 & "=C" & metric9
                box.Text = box.Text & newLine & "C" & metric8 & "=C" & metric8
                box.Text = box.Text & newLine & "C" & metric7 & "=C" & metric7
                box.Text = box.Text & newLine & "C" & metric6 & "=C" & metric6
                box.Text = box.Text & newLine & "C" & metric5 & "=C" & metric5
                box.Text = box.Text & newLine & "C" & metric4 & "=C" & metric4
                box.Text = box.Text & newLine & "C" & metric3 & "=C" & metric3
                box.Text = box.Text & newLine & "C" & metric2 & "=C" & metric2
                box.Text = box.Text & newLine & "C" & metric1 & "=C" & metric1
                box.Text = box.Text & newLine & "C" & metric24 & "=C" & metric24
                box.Text = box.Text & newLine & "C" & metric23 & "=C" & metric23
                box.Text = box.Text & newLine & "C" & metric22 & "=C" & metric22
                box.Text = box.Text & newLine & "C" & metric21 & "=C" & metric21
                box.Text = box.Text & newLine & "C" & metric20 & "=C" & metric20
                box.Text = box.Text & newLine & "C" & metric19 & "=C" & metric19
                box.Text = box.Text & newLine & "C" & metric18 & "=C" & metric18
            End If
        End If
    End Sub
End Class
