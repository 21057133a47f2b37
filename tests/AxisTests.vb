''' <summary>
''' The axis jobs on slave 1. The stand-in keeps the axis for the whole run, so a test reads where
''' the axis is before it moves it; only the scan test drives to a limit, and it leaves the axis
''' 3000 pulses back from it.
''' </summary>
Public Class AxisTests
    ''' <summary>
    ''' The drive buttons stay disabled until the axis is open, so every axis test calls this first.
    ''' The message label is passed as the assertion's message, so a failed open reports the form's
    ''' own reason.
    ''' </summary>
    Private Shared Sub OpenAxis(form As Smp)
        form.Button_Open.PerformClick()
        Assert.True(form.Button_Close.Enabled, form.Label_Message.Text)
    End Sub

    ''' <summary>
    ''' CInt throws on non-numeric text such as "Please open the device.", so a call also asserts
    ''' that the label currently shows a number.
    ''' </summary>
    Private Shared Function Address(form As Smp) As Integer
        Return CInt(form.Label_NowAddress.Text)
    End Function

    <Fact>
    Public Sub EnvironmentEnablesTheOpenButtons()
        ' WithForm has already clicked Environment, so this checks the state that click leaves:
        ' Environment itself disabled, and the three open buttons enabled.
        WithForm(Sub(form)
                     Assert.False(form.Button_Env.Enabled)
                     Assert.True(form.Button_Open.Enabled)
                     Assert.True(form.Button_OpenExtIO.Enabled)
                     Assert.True(form.Button_OpenSlaveIO.Enabled)
                 End Sub)
    End Sub

    <Fact>
    Public Sub OpenNeedsSlave1()
        WithForm(Sub(form)
                     ' WithVariable restores AL2A_SLAVES as soon as the click returns, so the
                     ' OpenAxis call below runs with the earlier value and succeeds.
                     WithVariable("AL2A_SLAVES", "2", Sub() form.Button_Open.PerformClick())
                     Assert.StartsWith("NO CONTROLLER UNIT SLAVE ADDRESS No.1", form.Label_Message.Text)
                     Assert.False(form.Button_Cw_Index.Enabled)
                     Assert.False(form.Button_Close.Enabled)

                     OpenAxis(form)
                     Assert.True(form.Button_Cw_Index.Enabled)
                     Assert.True(form.Button_Demo.Enabled)
                     ' The value is discarded; the call only checks that an open axis shows a
                     ' numeric address.
                     Address(form)
                 End Sub)
    End Sub

    <Fact>
    Public Sub IndexMovesBy3000AndBack()
        WithForm(Sub(form)
                     OpenAxis(form)
                     ' The address carries over from earlier tests, so the expected values are
                     ' taken relative to it. For example, from 500 a CW index must show 3500, and
                     ' a CCW index must bring it back to 500.
                     Dim start = Address(form)
                     form.Button_Cw_Index.PerformClick()
                     Assert.Equal("Drive ended.", form.Label_Message.Text)
                     Assert.Equal(start + 3000, Address(form))
                     form.Button_Ccw_Index.PerformClick()
                     Assert.Equal("Drive ended.", form.Label_Message.Text)
                     Assert.Equal(start, Address(form))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ResetAndRtnBringTheAddressTo0()
        WithForm(Sub(form)
                     OpenAxis(form)
                     ' Reset must give 0 from whatever address the axis holds. The following CW
                     ' index then shows exactly 3000, which proves that counting continues from
                     ' the preset 0.
                     form.Button_Ccw_Index.PerformClick()
                     form.Button_Reset.PerformClick()
                     Assert.Equal(0, Address(form))
                     form.Button_Cw_Index.PerformClick()
                     Assert.Equal(3000, Address(form))
                     form.Button_Rtn.PerformClick()
                     Assert.Equal("Drive ended.", form.Label_Message.Text)
                     Assert.Equal(0, Address(form))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ScanStopsAtTheLimitUntilTheErrorIsCleared()
        WithForm(Sub(form)
                     OpenAxis(form)
                     form.Button_Cw_Scan.PerformClick()
                     Assert.Equal("LIMIT was input.", form.Label_Message.Text)
                     ' The limit position is not fixed by the test, so it is read once the scan
                     ' stops and the later steps are checked against it.
                     Dim atLimit = Address(form)

                     form.Button_Ccw_Index.PerformClick()
                     ' While the limit error is set, the index is refused and the address must not
                     ' change.
                     Assert.StartsWith("STATUS1 ERROR = 1 : ERROR STATUS = H'10", form.Label_Message.Text)
                     Assert.Equal(atLimit, Address(form))

                     form.Button_ClrError.PerformClick()
                     Assert.Equal("MC07_ClrError() succeed", form.Label_Message.Text)
                     form.Button_Ccw_Index.PerformClick()
                     Assert.Equal("Drive ended.", form.Label_Message.Text)
                     ' After the error is cleared, a CCW index backs off the limit by one index.
                     ' For example, a limit at 40000 gives 37000.
                     Assert.Equal(atLimit - 3000, Address(form))
                 End Sub)
    End Sub

    <Fact>
    Public Sub FastStopAndSlowStopEndAScan()
        WithForm(Sub(form)
                     OpenAxis(form)
                     For Each stopButton In {form.Button_FastStop, form.Button_SlowStop}
                         ' BeginInvoke queues the stop click on this same thread, so it runs only
                         ' while the scan handler lets the message loop pump. Without that, the
                         ' click would never run and OnUi would time out after two minutes.
                         form.BeginInvoke(New MethodInvoker(AddressOf stopButton.PerformClick))
                         form.Button_Ccw_Scan.PerformClick()
                         Assert.Equal(If(stopButton Is form.Button_FastStop, "FSSTOP was input.", "SLSTOP was input."), form.Label_Message.Text)
                         ' The scan button must be enabled again after a stop, or the second pass
                         ' of the loop could not start a scan.
                         Assert.True(form.Button_Ccw_Scan.Enabled)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub OrgFindsTheOriginAndPresetsTheAddress()
        WithForm(Sub(form)
                     OpenAxis(form)
                     ' The index first moves the axis away from the origin, so Org has to drive
                     ' before it presets the address to 0.
                     form.Button_Cw_Index.PerformClick()
                     form.Button_Org.PerformClick()
                     Assert.Equal("Drive ended.", form.Label_Message.Text)
                     Assert.Equal(0, Address(form))
                 End Sub)
    End Sub

    <Fact>
    Public Sub DataSetWritesTheSettings()
        WithForm(Sub(form)
                     OpenAxis(form)
                     form.Button_DataSet.PerformClick()
                     Assert.Equal("DATA SET Succeed", form.Label_Message.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub DemoEndsAtAddress0()
        WithForm(Sub(form)
                     OpenAxis(form)
                     form.Button_Demo.PerformClick()
                     Assert.Equal("Drive ended.", form.Label_Message.Text)
                     Assert.Equal(0, Address(form))
                     ' After the demo, its own button and Close are enabled again.
                     Assert.True(form.Button_Demo.Enabled)
                     Assert.True(form.Button_Close.Enabled)
                 End Sub)
    End Sub

    <Fact>
    Public Sub CloseAndClosingTheWindowReleaseTheAxis()
        WithForm(Sub(form)
                     OpenAxis(form)
                     form.Button_Close.PerformClick()
                     ' After Close, the address label shows text instead of a number, so Address
                     ' would throw here.
                     Assert.Equal("Please open the device.", form.Label_NowAddress.Text)
                     Assert.False(form.Button_Cw_Index.Enabled)
                     ' Opening again in the same window shows that Close released the axis.
                     OpenAxis(form)
                 End Sub)
        ' WithForm closes the first window in its Finally block while the axis is open, so this
        ' open in a fresh window checks that closing the window released the axis.
        WithForm(AddressOf OpenAxis)
    End Sub
End Class
