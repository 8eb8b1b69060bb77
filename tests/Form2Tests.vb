''' <summary>
''' Drives the real Form2: sets its boxes, clicks its buttons and reads what it writes.
''' </summary>
Public Class Form2Tests

    ' Clicks the named button and tells whether a message box opened; a timer closes the box.
    Private Shared Function Click(ByVal form As Form, ByVal button As String) As Boolean
        ' Set inside the timer's handler on the UI thread; it stays False if no form other than
        ' the given one is open on any tick.
        Dim opened As Boolean = False
        ' A message box runs its own message loop while PerformClick waits, so this timer still
        ' ticks; the 200 ms interval gives the box time to open before a tick closes it.
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ' ToArray copies the open-forms list first, because closing
                                       ' a form removes it from Application.OpenForms and would
                                       ' change the collection during the loop.
                                       For Each other As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                           If other IsNot form Then
                                               opened = True
                                               other.Close()
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            ' The button is found by Name among the form's direct controls; a name that isn't
            ' there makes this call throw.
            CType(form.Controls(button), Button).PerformClick()
        End Using
        ' Leaving the Using block disposes the timer, so no tick can fire after return and close a
        ' later test's forms.
        Return opened
    End Function

    Private Shared Function Lines(ByVal text As String) As String()
        ' Removing carriage returns and then splitting on line feeds makes CRLF and LF text
        ' compare the same line by line; a trailing line break gives an empty last element.
        Return text.Replace(vbCr, "").Split(vbLf)
    End Function

    <Fact>
    Public Sub StartOpensForm2WithItsDefaults()
        Dim texts As String() = Nothing
        Dim ticked As Boolean() = Nothing
        ' The check that texts Is Nothing makes the form's values be read only once, on the first
        ' idle pass after a form opens.
        Dim check As EventHandler = Sub()
                                        If texts Is Nothing AndAlso Application.OpenForms.Count > 0 Then
                                            Dim form As Form = Application.OpenForms(0)
                                            texts = {form.Text, form.Controls("cmod").Text, form.Controls("x").Text, form.Controls("y").Text}
                                            ticked = {"opf", "tpf", "trpf"}.Select(Function(name) CType(form.Controls(name), CheckBox).Checked).ToArray()
                                            form.Close()
                                        End If
                                    End Sub
        AddHandler Application.Idle, check
        Try
            GetType(CMOD.Form2).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        Finally
            ' Removing the handler in Finally keeps it from firing during later tests, even if the
            ' started program throws.
            RemoveHandler Application.Idle, check
        End Try
        Assert.Equal({"Speedmod Generator - By LanreVel", "700", "1", "8"}, texts)
        Assert.Equal({True, False, False}, ticked)
    End Sub

    <Fact>
    Public Sub MetricsIniValuesOnTheDefaults()
        Using form As New CMOD.Form2()
            form.Show()
            ' False means no message box opened, so the default inputs 700, 1 and 8 passed the
            ' input checks.
            Assert.False(Click(form, "Button1"))
            ' With x 1 and y 8 the list holds x1 to x8, with 1.5x placed after 1x, then 18 C-mods
            ' from C350 to C2333, which makes 27 entries and Speed=27.
            Assert.Equal(Lines("[ScreenOptionsMaster]
# Player options
Speed=27
SpeedDefault=mod,700
Speed,1=mod,1x;name,x1
Speed,2=mod,1.5x;name,x1.5
Speed,3=mod,2x;name,x2
Speed,4=mod,3x;name,x3
Speed,5=mod,4x;name,x4
Speed,6=mod,5x;name,x5
Speed,7=mod,6x;name,x6
Speed,8=mod,7x;name,x7
Speed,9=mod,8x;name,x8
Speed,10=mod,C350;name,C350
Speed,11=mod,C368;name,C368
Speed,12=mod,C389;name,C389
Speed,13=mod,C412;name,C412
Speed,14=mod,C438;name,C438
Speed,15=mod,C467;name,C467
Speed,16=mod,C500;name,C500
Speed,17=mod,C538;name,C538
Speed,18=mod,C583;name,C583
Speed,19=mod,C636;name,C636
Speed,20=mod,C700;name,C700
Speed,21=mod,C778;name,C778
Speed,22=mod,C875;name,C875
Speed,23=mod,C1000;name,C1000
Speed,24=mod,C1167;name,C1167
Speed,25=mod,C1400;name,C1400
Speed,26=mod,C1750;name,C1750
Speed,27=mod,C2333;name,C2333"), Lines(form.Controls("box").Text))
        End Using
    End Sub

    <Fact>
    Public Sub LanguageValuesOnTheDefaults()
        Using form As New CMOD.Form2()
            form.Show()
            Assert.False(Click(form, "Button2"))
            ' Here 1.5 comes after x8 rather than after x1, and each line maps a name to itself.
            Assert.Equal(Lines("x1=x1
x2=x2
x3=x3
x4=x4
x5=x5
x6=x6
x7=x7
x8=x8
x1.5=x1.5
C350=C350
C368=C368
C389=C389
C412=C412
C438=C438
C467=C467
C500=C500
C538=C538
C583=C583
C636=C636
C700=C700
C778=C778
C875=C875
C1000=C1000
C1167=C1167
C1400=C1400
C1750=C1750
C2333=C2333"), Lines(form.Controls("box").Text))
        End Using
    End Sub

    <Fact>
    Public Sub EqualXModsWriteOneXModLine()
        Using form As New CMOD.Form2()
            form.Show()
            ' Equal x and y leave a single x-mod, 5x, ahead of the same 18 C-mods, so Speed=19;
            ' the 23 lines are the header, the comment, Speed, SpeedDefault and 19 entries.
            form.Controls("x").Text = "5"
            form.Controls("y").Text = "5"
            Click(form, "Button1")
            Dim written As String() = Lines(form.Controls("box").Text)
            Assert.Equal(23, written.Length)
            Assert.Equal("Speed=19", written(2))
            Assert.Equal("Speed,1=mod,5x;name,x5", written(4))
            Assert.Equal("Speed,2=mod,C350;name,C350", written(5))
            Assert.Equal("Speed,19=mod,C2333;name,C2333", written(22))
        End Using
    End Sub

    <Fact>
    Public Sub InputChecksOpenAMessageBoxAndLeaveTheBox()
        For Each button As String In {"Button1", "Button2"}
            ' Each triple is cmod, x and y: a fractional x, an x above y, and a C-mod of 2000,
            ' each of which should be refused.
            For Each input As String() In {New String() {"700", "1.5", "8"}, New String() {"700", "8", "1"}, New String() {"2000", "1", "8"}}
                Using form As New CMOD.Form2()
                    form.Show()
                    form.Controls("cmod").Text = input(0)
                    form.Controls("x").Text = input(1)
                    form.Controls("y").Text = input(2)
                    ' Prefilling the box shows that a refused click leaves it untouched rather
                    ' than writing or clearing it.
                    form.Controls("box").Text = "as it was"
                    ' The assert message names the button and the inputs, so a failing case can be
                    ' told apart from the others.
                    Assert.True(Click(form, button), button & " " & String.Join(" ", input))
                    Assert.Equal("as it was", form.Controls("box").Text)
                End Using
            Next
        Next
    End Sub

End Class
