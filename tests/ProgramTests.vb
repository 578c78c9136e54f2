<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as Form1 joins it, on the stand-in TUSBKDIO.DLL. The stand-in keeps each
''' unit's state for the life of the process, so each test uses its own unit numbers.
''' </summary>
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' Named in TUSBKDIO_UNITS by the constructor; each line SetUnits writes holds a unit number
    ''' and two port values, as in "11 255 160", and an empty file leaves no unit attached.
    ''' </summary>
    Private ReadOnly UnitFile As String = Path.GetTempFileName()
    ''' <summary>
    ''' Text of every message box the closer dismissed, in closing order; tests compare the whole
    ''' list, so any unexpected box fails the assertion.
    ''' </summary>
    Private ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Ticks every 100 ms, so a box stays open about that long at most before it is read and
    ''' closed.
    ''' </summary>
    Private ReadOnly Closer As New Timer With {.Interval = 100}

    Public Sub New()
        Environment.SetEnvironmentVariable("TUSBKDIO_UNITS", UnitFile)
        ' Presses OK on each message box, as a user would, and keeps its text.
        AddHandler Closer.Tick,
            Sub()
                ' Any open form that is neither the main window nor a panel is taken as a message
                ' box; ToList copies the list first because Close changes OpenForms during the
                ' loop.
                For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) Not TypeOf f Is Form1 AndAlso Not TypeOf f Is KDIOForm).ToList()
                    ' The text comes from the private msgbox_text field, so a box form without
                    ' that field would throw here.
                    Messages.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.Close()
                Next
            End Sub
        Closer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposed before the forms close so no tick runs against forms being torn down.
        Closer.Dispose()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
        File.Delete(UnitFile)
    End Sub

    Private Sub SetUnits(ByVal ParamArray lines() As String)
        File.WriteAllLines(UnitFile, lines)
    End Sub

    ' Pumps messages until the condition holds, for three seconds at most.
    Private Shared Function PumpUntil(ByVal done As Func(Of Boolean)) As Boolean
        Dim limit = Date.Now.AddSeconds(3)
        ' The limit is checked only after done, and done is asked once more on return, so a caller
        ' asserting False waits the full three seconds.
        Do Until done() OrElse Date.Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function

    Private Shared Function Panels() As KDIOForm()
        ' Hidden panels are left out, and the order is by window text, not unit number: with units
        ' 4 and 13, "ID = 13  Panel" comes first.
        Return Application.OpenForms.OfType(Of KDIOForm)().Where(Function(p) p.Visible).OrderBy(Function(p) p.Text).ToArray()
    End Function

    ' Shows Form1 and waits until its timer has opened a panel for each attached unit.
    Private Shared Function StartProgram(ByVal count As Integer) As Form1
        Dim main As New Form1
        main.Show()
        Assert.True(PumpUntil(Function() Panels().Length = count))
        Return main
    End Function

    Private Shared Function Ctl(ByVal panel As Form, ByVal name As String) As Object
        ' Searches nested controls and takes the first match; a wrong name throws rather than
        ' giving Nothing. The Object result is used late-bound for Checked, Text and PerformClick.
        Return panel.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Levels(ByVal panel As Form, ByVal port As String) As String
        ' Reads the labels named like P2ST0 to P2ST7, bit 0 first, joined by single spaces.
        Return String.Join(" ", Enumerable.Range(0, 8).Select(Function(i) Ctl(panel, port & "ST" & i).Text))
    End Function

    <Fact>
    Public Sub StartLoadsDriverAndChecksUnits()
        SetUnits()
        Dim main = StartProgram(0)
        ' With no units listed, unit 0 is expected to check as 6, the code
        ' ErrorDispShowsMessageForCode pairs with the message the missing-panel test expects.
        Assert.Equal(6S, TUSBK16DIO_Chk(0))
        Assert.True(main.Timer1.Enabled)
        Assert.False(PumpUntil(Function() Panels().Length > 0))
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Public Sub DetectionOpensOnePanelPerUnit()
        SetUnits("1 0 0", "3 0 0")
        StartProgram(2)
        Assert.Equal({"ID = 1  Panel", "ID = 3  Panel"}, Panels().Select(Function(p) p.Text))

        ' A panel whose window the user closed opens again while its unit stays attached.
        Panels()(0).Close()
        ' The first wait sees the closed panel gone, the second sees the timer open it again.
        Assert.True(PumpUntil(Function() Panels().Length = 1))
        Assert.True(PumpUntil(Function() Panels().Length = 2))
    End Sub

    <Fact>
    Public Sub PanelOpenMirrorsUnitOrClosesOnDriverError()
        SetUnits("7 0 0")
        TUSBK16DIO_Load()
        ' Direction 1 and output 5, binary 101, are set before the program starts, so the panel
        ' must show P1IOSEL2 checked and boxes 0 and 2 ticked.
        TUSBK16DIO_Dir(7, 0, 1)
        TUSBK16DIO_PortWrite(7, 0, 5)
        StartProgram(1)
        Dim panel = Panels()(0)
        Assert.True(Ctl(panel, "P1IOSEL2").Checked)
        Assert.Equal({True, False, True, False, False, False, False, False}, Enumerable.Range(0, 8).Select(Function(i) CBool(Ctl(panel, "P1OUT" & i).Checked)))

        Dim missing As New KDIOForm
        missing.Show()
        ' Unit 12 is not in the unit file, so this must raise exactly one message and dispose the
        ' panel.
        missing.SetId(12)
        Assert.Equal({"デバイスが見つかりませんでした"}, Messages)
        Assert.True(missing.IsDisposed)
    End Sub

    <Fact>
    Public Sub DirectionButtonsSetPortDirection()
        SetUnits("9 0 0")
        StartProgram(1)
        Dim dir1, dir2 As Byte
        ' P2IOSEL2 sets the second port's direction to 1 and P2IOSEL1 back to 0, leaving the first
        ' port at 0.
        Ctl(Panels()(0), "P2IOSEL2").PerformClick()
        TUSBK16DIO_DirRead(9, dir1, dir2)
        Assert.Equal({0, 1}, {dir1, dir2})
        Ctl(Panels()(0), "P2IOSEL1").PerformClick()
        TUSBK16DIO_DirRead(9, dir1, dir2)
        Assert.Equal({0, 0}, {dir1, dir2})
    End Sub

    <Fact>
    Public Sub OutputBoxesKeepTheOtherBits()
        SetUnits("10 0 0")
        StartProgram(1)
        Dim panel = Panels()(0)
        ' Bit 5 gives 32; setting and clearing bit 1 must not disturb it, so the port reads 32 and
        ' the second port stays 0.
        Ctl(panel, "P1OUT5").CheckState = CheckState.Checked
        Ctl(panel, "P1OUT1").CheckState = CheckState.Checked
        Ctl(panel, "P1OUT1").CheckState = CheckState.Unchecked
        Dim out1, out2 As Byte
        TUSBK16DIO_OutputRead(10, out1, out2)
        Assert.Equal({32, 0}, {out1, out2})
    End Sub

    <Fact>
    Public Sub StatusShowsInputLevelsOrOwnOutputs()
        SetUnits("11 255 160")
        StartProgram(1)
        Dim panel = Panels()(0)
        ' 160 is binary 10100000, so bits 5 and 7 read High.
        Assert.Equal("Low Low Low Low Low High Low High", Levels(panel, "P2"))
        Ctl(panel, "P1IOSEL2").PerformClick()
        Ctl(panel, "P1OUT3").CheckState = CheckState.Checked
        ' Once P1 is an output its labels follow its own output, bit 3 only, not the 255 listed
        ' for it.
        Assert.True(PumpUntil(Function() Levels(panel, "P1") = "Low Low Low High Low Low Low Low"))

        ' A read that fails, here because the unit went away, leaves the last levels shown.
        SetUnits()
        ' Called directly so the failed read happens once, without waiting on the timer.
        GetType(KDIOForm).GetMethod("IoCheck", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(panel, Nothing)
        Assert.Equal("Low Low Low Low Low High Low High", Levels(panel, "P2"))
    End Sub

    <Fact>
    Public Sub UnpluggedPanelHidesAndReturns()
        SetUnits("4 0 0", "13 0 0")
        StartProgram(2)
        Dim panel = Panels().Single(Function(p) p.Text = "ID = 13  Panel")
        SetUnits("4 0 0")
        ' Removing unit 13 hides its panel rather than closing it, so the same form object shows
        ' again when the unit returns.
        Assert.True(PumpUntil(Function() Not panel.Visible))
        Assert.Equal(1, Panels().Length)
        SetUnits("4 0 0", "13 0 0")
        Assert.True(PumpUntil(Function() panel.Visible))
    End Sub

    <Fact>
    Public Sub ErrorDispShowsMessageForCode()
        ' Code 3 is expected to get the last, unknown-error message.
        For Each code As Short In {2, 6, 8, 9, 3}
            TUSBK02AD_ErrorDisp(code)
        Next
        Assert.Equal({"ドライバが初期化されていません", "デバイスが見つかりませんでした", "パラメータエラー", "USB通信エラー", "不明なエラーです"}, Messages)
    End Sub

    <Fact>
    Public Sub QuitClosesAndUnloadsDriver()
        SetUnits("14 0 0", "15 0 0")
        Dim main = StartProgram(2)
        main.EndBtn.PerformClick()
        Assert.True(main.IsDisposed)
        Assert.False(main.Timer1.Enabled)
        ' After quitting, a unit that was attached checks as 2, the code ErrorDisp pairs with its
        ' first message in the test above.
        Assert.Equal(2S, TUSBK16DIO_Chk(14))
    End Sub

End Class
