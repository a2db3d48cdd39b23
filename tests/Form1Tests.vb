' Form1's jobs, driven as a user would through its buttons, on the board's stand-in (stubs/AxPCIGPIBAXLib).
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own window: xUnit creates a new instance of the test class for every
    ''' fact, and Dispose tears that window down again.
    ''' </summary>
    Private ReadOnly form As New Form1()
    ''' <summary>
    ''' A fresh temp file name for each test keeps the save tests apart. Dispose deletes the file,
    ''' and File.Delete does nothing when the file was never written.
    ''' </summary>
    Private ReadOnly savePath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
    ' What each modal box said (a message box's text, the save dialog's title), and the buttons to press in turn.
    Private ReadOnly messages As New List(Of String)()
    ''' <summary>
    ''' Answerer_Tick only ever compares a box's buttons with the head of this queue. So answers
    ''' must be queued in the order the boxes will open, and a box with no matching button is closed
    ''' while its answer stays queued.
    ''' </summary>
    Private ReadOnly answers As New Queue(Of String)()
    ''' <summary>
    ''' Holds the boxes already handled. HashSet.Add returns False for one seen before, so a box
    ''' still visible on a later tick is neither recorded nor pressed twice.
    ''' </summary>
    Private ReadOnly handled As New HashSet(Of Form)()
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so it keeps firing inside a modal box's own
    ''' message loop. That lets it answer a box while the PerformClick that opened it is still
    ''' blocked.
    ''' </summary>
    Private WithEvents answerer As New System.Windows.Forms.Timer() With {.Interval = 50}

    Public Sub New()
        ' Two readings, taken in turn and wrapping around, so three reads give 1000.5, 2000.25 and
        ' 1000.5. These variables are process-wide and read at each call, so every test resets
        ' both here.
        Environment.SetEnvironmentVariable("SC7206_INPUT", "1000.5 2000.25")
        Environment.SetEnvironmentVariable("SC7206_SELFTEST", Nothing)
        form.Show()
        ' Pumps pending messages so the shown form has finished loading before any test touches
        ' its controls.
        Application.DoEvents()
        answerer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is disposed before the form so no tick runs against a disposed window.
        answerer.Dispose()
        form.Dispose()
        File.Delete(savePath)
    End Sub

    Private Sub Answer(ParamArray buttons As String())
        Array.ForEach(buttons, AddressOf answers.Enqueue)
    End Sub

    ' Answers each modal box that opens: a message box by its button's text, the save dialog with
    ' savePath in its file-name box and Save or Cancel. A box nobody expected is closed.
    Private Sub Answerer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        ' ToList takes a snapshot, because clicking or closing a box changes OpenForms during the
        ' loop.
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If open Is form OrElse Not open.Visible OrElse Not handled.Add(open) Then Continue For
            ' A box with a private instance field named msgbox_text is treated as a message box;
            ' any other box is treated as the save dialog.
            Dim text = open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text Is Nothing Then
                messages.Add(open.Text)
                ' Finds the file-name box by its default text and puts savePath in it. First
                ' throws when no such box exists.
                Controls(Of ComboBox)(open).First(Function(box) box.Text = "SC-7206.csv").Text = savePath
            Else
                messages.Add(CStr(text.GetValue(open)))
            End If
            ' Stripping '&' lets a mnemonic caption such as "&Yes" match "Yes".
            Dim button = Controls(Of Button)(open).FirstOrDefault(Function(b) answers.Count > 0 AndAlso b.Text.Replace("&", "") = answers.Peek())
            If button Is Nothing Then
                ' Closing a box that was not expected keeps a test from hanging on it.
                open.Close()
            Else
                answers.Dequeue()
                button.PerformClick()
            End If
        Next
    End Sub

    Private Shared Function Controls(Of T As Control)(parent As Control) As IEnumerable(Of T)
        ' Walks the control tree depth-first, yielding each child's descendants before the child
        ' itself. This finds buttons and combo boxes nested inside panels.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) Controls(Of T)(c).Concat(If(TypeOf c Is T, {CType(c, T)}, {})))
    End Function

    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(10)
        ' Pumping messages here lets the form's Timer1 and the answerer fire while the test waits,
        ' for at most 10 seconds.
        While Not condition() AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        ' Checks the condition again after the loop, so a timeout fails the assertion instead of
        ' returning quietly.
        Assert.True(condition())
    End Sub

    Private Sub Measure(readings As Integer)
        ' MeasureStart stays disabled until initialisation succeeds, so GpibClear must come first.
        form.GpibClear.PerformClick()
        form.MeasureStart.PerformClick()
        WaitFor(Function() form.SampCount >= readings)
    End Sub

    ''' <summary>
    ''' The exact text the tests expect in the question asked after measuring stops.
    ''' </summary>
    Private Const SaveQuestion As String = "データ測定を終了しました。" & vbCrLf & "測定データをCSV形式で保存しますか？"

    <Fact>
    Public Sub Start_OpensWithDefaultsAndOnlyInitialiseAndExitEnabled()
        Assert.Equal({"7", "1"}, {form.SC7206GpAddress.Text, form.MyGpAddress.Text})
        Assert.True(form.FINA.Checked AndAlso form.GATE01s.Checked AndAlso form.CsvOn.Checked)
        Assert.Equal({"", "", "", ""}, {form.Element.Text, form.Gate.Text, form.Measure.Text, form.Com.Text})
        Assert.Equal({True, False, False, False, True}, {form.GpibClear.Enabled, form.SelfTest.Enabled, form.MeasureStart.Enabled, form.MeasureStop.Enabled, form.Cancel.Enabled})
    End Sub

    <Fact>
    Public Sub GpibInitialisation_EnablesSelfTestAndMeasuring()
        form.GpibClear.PerformClick()
        Assert.Equal("GPIB初期化正常終了", form.Com.Text)
        Assert.Equal({False, True, True}, {form.GpibClear.Enabled, form.SelfTest.Enabled, form.MeasureStart.Enabled})
    End Sub

    <Fact>
    Public Sub GpibInitialisation_AtAnAddressWithNoDevice_ShowsTheErrorAndCanBeRetried()
        form.SC7206GpAddress.Text = "8"
        form.GpibClear.PerformClick()
        ' Address 8 is not the counter's address 7, so gpclr returns status 1, which the form
        ' shows after its error text.
        Assert.Equal("gpclr()ｴﾗｰ : 1", form.Com.Text)
        Assert.Equal({True, False, False}, {form.GpibClear.Enabled, form.SelfTest.Enabled, form.MeasureStart.Enabled})

        form.SC7206GpAddress.Text = "7"
        form.GpibClear.PerformClick()
        Assert.Equal("GPIB初期化正常終了", form.Com.Text)
    End Sub

    <Fact>
    Public Sub SelfTest_ShowsNormalResult()
        form.GpibClear.PerformClick()
        Answer("OK")
        form.SelfTest.PerformClick()
        Assert.Equal({"SELF TEST結果 = 【 正常 】です。"}, messages)
    End Sub

    <Fact>
    Public Sub SelfTest_ThatFails_ShowsAbnormalResult()
        ' Makes *TST? answer 1 instead of 0.
        Environment.SetEnvironmentVariable("SC7206_SELFTEST", "1")
        form.GpibClear.PerformClick()
        Answer("OK")
        form.SelfTest.PerformClick()
        Assert.Equal({"SELF TEST結果 = 【 異常 】です。"}, messages)
    End Sub

    <Fact>
    Public Sub MeasureStart_SetsFunctionAndGateAndPollsEvery100ms()
        form.GpibClear.PerformClick()
        form.MeasureStart.PerformClick()
        Assert.Equal({"FINA", " 0.1s", ""}, {form.Element.Text, form.Gate.Text, form.Com.Text})
        Assert.Equal({False, True}, {form.MeasureStart.Enabled, form.MeasureStop.Enabled})
        Assert.True(form.Timer1.Enabled)
        Assert.Equal(100, form.Timer1.Interval)
    End Sub

    <Fact>
    Public Sub MeasureStart_SendsTheCheckedFunctionAndGate()
        ' With CsvOff checked, no save question should appear at any stop, so messages stays
        ' empty.
        form.CsvOff.Checked = True
        form.GpibClear.PerformClick()
        For Each choice In {(form.PER, form.GATE1s, "PER", " 1s"), (form.DUTY, form.GATE10s, "DUTY", " 10s"),
                            (form.PWID, form.GATE1s, "PWID", " 1s"), (form.TOT, form.GATE10s, "TOT", " 10s"),
                            (form.FINC, form.GATE1s, "FINC", " 1s")}
            choice.Item1.Checked = True
            choice.Item2.Checked = True
            form.MeasureStart.PerformClick()
            Assert.Equal({choice.Item3, choice.Item4}, {form.Element.Text, form.Gate.Text})
            form.MeasureStop.PerformClick()
        Next
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub Measuring_ShowsStoresAndCountsEachReading()
        Measure(2)
        Assert.Equal({"2000.25", "データ取込み回数：2"}, {form.Measure.Text, form.Com.Text})
        Assert.Equal({1000.5, 2000.25}, RxData.Take(2))
    End Sub

    <Fact>
    Public Sub Measuring_WithCsvOff_ShowsReadingsButNeitherStoresNorAsks()
        form.CsvOff.Checked = True
        ' With CSV off the count stays 0, so the test instead waits for the second reading to be
        ' shown, which proves at least two polls.
        Measure(0)
        WaitFor(Function() form.Measure.Text = "2000.25")
        form.MeasureStop.PerformClick()
        Assert.Equal({0, ""}, {CInt(form.SampCount), form.Com.Text})
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub Measuring_At1000Readings_StopsAndOffersTheSave()
        Measure(0)
        ' Setting the count to 999 means the next stored reading reaches 1000. That triggers the
        ' limit message and then the save question, answered OK and No.
        form.SampCount = 999
        Answer("OK", "No")
        WaitFor(Function() messages.Count = 2)
        Assert.Equal({"データ計測MAXです。", SaveQuestion}, messages)
        Assert.Equal("データ取込み回数：1000", form.Com.Text)
        Assert.False(form.Timer1.Enabled)
        Assert.Equal({True, False}, {form.MeasureStart.Enabled, form.MeasureStop.Enabled})
    End Sub

    <Fact>
    Public Sub Measuring_WithNoReading_StopsPollingAndShowsTheReadError()
        ' With no readings, NextReading returns Nothing, so gpred has no reply and returns 1.
        Environment.SetEnvironmentVariable("SC7206_INPUT", Nothing)
        Measure(0)
        WaitFor(Function() Not form.Timer1.Enabled)
        Assert.Equal("gpred()ｴﾗｰ : 1", form.Com.Text)
    End Sub

    <Fact>
    Public Sub MeasureStop_StopsPollingAndAsksToSave()
        Measure(1)
        Answer("No")
        form.MeasureStop.PerformClick()
        Assert.False(form.Timer1.Enabled)
        Assert.Equal({True, False}, {form.MeasureStart.Enabled, form.MeasureStop.Enabled})
        Assert.Equal({SaveQuestion}, messages)
    End Sub

    <Fact>
    Public Sub SaveAsCsv_WritesHeaderAndNumberedReadings()
        Measure(3)
        ' Yes answers the save question, then Save confirms the dialog once savePath is in its
        ' file-name box.
        Answer("Yes", "Save")
        form.MeasureStop.PerformClick()
        Assert.Equal({SaveQuestion, "データ保存"}, messages)
        Assert.Equal({"取込み回数,測定データ", "1,1000.5", "2,2000.25", "3,1000.5"}, File.ReadAllLines(savePath))
    End Sub

    <Fact>
    Public Sub SaveAsCsv_Cancelled_WritesNothing()
        Measure(1)
        Answer("Yes", "Cancel")
        form.MeasureStop.PerformClick()
        Assert.Equal({SaveQuestion, "データ保存"}, messages)
        ' Also checks the dialog's own FileName, so no file was written under either name.
        Assert.False(File.Exists(savePath) OrElse File.Exists(form.CommonDialog1Save.FileName))
    End Sub

    <Fact>
    Public Sub Exit_StopsPollingAndClosesTheWindow()
        Measure(1)
        ' Exit is pressed while polling is still running.
        form.Cancel.PerformClick()
        Assert.False(form.Timer1.Enabled)
        Assert.True(form.IsDisposed)
    End Sub
End Class
