''' <summary>
''' The extension I/O on slave 1 and the slave I/O on slave 2. The stand-in keeps the output
''' latches for the whole run, so a test compares the labels with what it read before.
''' </summary>
Public Class IoTests
    ''' <summary>
    ''' Copies the label texts into a new array in argument order, so later clicks do not change a
    ''' snapshot already taken.
    ''' </summary>
    Private Shared Function Texts(ParamArray labels As Label()) As String()
        Return labels.Select(Function(l) l.Text).ToArray()
    End Function

    ''' <summary>
    ''' These four helpers list the labels in bit order 0 to 3, so index i matches the button at
    ''' index i in ToggleEach.
    ''' </summary>
    Private Shared Function ExtOuts(form As Smp) As Label()
        Return {form.Label_ExtOut0, form.Label_ExtOut1, form.Label_ExtOut2, form.Label_ExtOut3}
    End Function

    Private Shared Function ExtIns(form As Smp) As Label()
        Return {form.Label_ExtIn0, form.Label_ExtIn1, form.Label_ExtIn2, form.Label_ExtIn3}
    End Function

    Private Shared Function SlaveOuts(form As Smp) As Label()
        Return {form.Label_SlaveOut0, form.Label_SlaveOut1, form.Label_SlaveOut2, form.Label_SlaveOut3}
    End Function

    Private Shared Function SlaveIns(form As Smp) As Label()
        Return {form.Label_SlaveIn0, form.Label_SlaveIn1, form.Label_SlaveIn2, form.Label_SlaveIn3}
    End Function

    ''' <summary>
    ''' On failure, the extension I/O message label becomes the assertion message, so the test
    ''' reports why the open failed.
    ''' </summary>
    Private Shared Sub OpenExtIO(form As Smp)
        form.Button_OpenExtIO.PerformClick()
        Assert.True(form.Button_CloseExtIO.Enabled, form.Label_Message_ExtIO.Text)
    End Sub

    Private Shared Sub OpenSlaveIO(form As Smp)
        form.Button_OpenSlaveIO.PerformClick()
        Assert.True(form.Button_CloseSlaveIO.Enabled, form.Label_Message_SlaveIO.Text)
    End Sub

    ''' <summary>Clicks each output button twice: its label flips and back, the others stay.</summary>
    Private Shared Sub ToggleEach(buttons As Button(), labels As Label())
        ' Each output is tested on its own. The state before it is read fresh each pass because
        ' the earlier clicks leave every label where it began.
        For i = 0 To 3
            Dim before = Texts(labels)
            ' ToArray makes a separate copy, so changing one entry in flipped leaves before intact
            ' for the check after the second click.
            Dim flipped = before.ToArray()
            ' For example, with before {"ON","OFF","OFF","ON"} and i = 1, flipped becomes
            ' {"ON","ON","OFF","ON"}.
            flipped(i) = If(before(i) = "ON", "OFF", "ON")
            buttons(i).PerformClick()
            ' The whole array is compared, so a click that also changed another output's label
            ' fails here.
            Assert.Equal(flipped, Texts(labels))
            buttons(i).PerformClick()
            Assert.Equal(before, Texts(labels))
        Next
    End Sub

    <Fact>
    Public Sub OpenExtendIoShowsTheLatchAndTheInputs()
        Dim shown As String() = Nothing
        ' The value 5 is binary 0101, so inputs 0 and 2 read ON, which matches the expected
        ' {"ON","OFF","ON","OFF"}.
        WithVariable("AL2A_IN_4010_2", "5",
                     Sub() WithForm(Sub(form)
                                        OpenExtIO(form)
                                        Assert.Equal({"ON", "OFF", "ON", "OFF"}, Texts(ExtIns(form)))
                                        ' The latch values carry over from earlier tests, so the
                                        ' outputs are only checked to read ON or OFF.
                                        Assert.All(Texts(ExtOuts(form)), Sub(t) Assert.Contains(t, {"ON", "OFF"}))
                                        ' Output 2 is toggled before the snapshot is taken. The
                                        ' second window must then show the same outputs, which
                                        ' shows that opening reads back the latch and does not
                                        ' reset it.
                                        form.Button_ExtOut2.PerformClick()
                                        shown = Texts(ExtOuts(form))
                                    End Sub))
        WithForm(Sub(form)
                     OpenExtIO(form)
                     Assert.Equal(shown, Texts(ExtOuts(form)))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ExtendOutputsToggleOneAtATime()
        WithForm(Sub(form)
                     OpenExtIO(form)
                     ToggleEach({form.Button_ExtOut0, form.Button_ExtOut1, form.Button_ExtOut2, form.Button_ExtOut3}, ExtOuts(form))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ExtendReadFollowsTheInput()
        WithForm(Sub(form)
                     OpenExtIO(form)
                     ' The value 10 is binary 1010, which gives {"OFF","ON","OFF","ON"}. An empty
                     ' message means the read reported no error.
                     WithVariable("AL2A_IN_4010_2", "10", Sub() form.Button_ReadExtIn0.PerformClick())
                     Assert.Equal("", form.Label_Message_ExtIO.Text)
                     Assert.Equal({"OFF", "ON", "OFF", "ON"}, Texts(ExtIns(form)))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ExtendOpenWithoutAConnectedUnitShowsWhyAndCloses()
        WithForm(Sub(form)
                     ' With AL2A_EXT_UNIT at "0", the open fails with the disconnect-latch message
                     ' and the unit stays closed: Open remains enabled and Close disabled.
                     WithVariable("AL2A_EXT_UNIT", "0", Sub() form.Button_OpenExtIO.PerformClick())
                     Assert.StartsWith("EXTEND UNIT STATUS is DISCONNECT LATCH.", form.Label_Message_ExtIO.Text)
                     Assert.True(form.Button_OpenExtIO.Enabled)
                     Assert.False(form.Button_CloseExtIO.Enabled)

                     ' The value "silent" yields the not-connected message instead, and again the
                     ' unit stays closed.
                     WithVariable("AL2A_EXT_UNIT", "silent", Sub() form.Button_OpenExtIO.PerformClick())
                     Assert.StartsWith("EXTEND UNIT STATUS is not Connected.", form.Label_Message_ExtIO.Text)
                     Assert.False(form.Button_CloseExtIO.Enabled)

                     ' With the variable restored, the open succeeds and the latch clear reports
                     ' success.
                     OpenExtIO(form)
                     form.Button_ExtLatchClr.PerformClick()
                     Assert.Equal("DISCONNECT LATCH CLEAR succeed", form.Label_Message_ExtIO.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub CloseExtendIoClearsTheLabels()
        WithForm(Sub(form)
                     OpenExtIO(form)
                     form.Button_CloseExtIO.PerformClick()
                     ' All eight labels, outputs and inputs together, must be empty after Close.
                     Assert.All(Texts(ExtOuts(form)).Concat(Texts(ExtIns(form))), Sub(t) Assert.Equal("", t))
                     Assert.False(form.Button_ExtOut0.Enabled)
                     ' Reopening in the same window checks that Close released the unit.
                     OpenExtIO(form)
                 End Sub)
    End Sub

    <Fact>
    Public Sub OpenSlaveIoNeedsSlave2AndShowsThePorts()
        WithForm(Sub(form)
                     ' With AL2A_SLAVES at "1", slave 2 is absent, so the open fails and the
                     ' outputs stay disabled.
                     WithVariable("AL2A_SLAVES", "1", Sub() form.Button_OpenSlaveIO.PerformClick())
                     Assert.StartsWith("NO CONTROLLER UNIT SLAVE ADDRESS No.2", form.Label_Message_SlaveIO.Text)
                     Assert.False(form.Button_SlaveOut0.Enabled)

                     ' The open runs inside WithVariable because the input labels are filled
                     ' during the open. The value 3 is binary 0011, which gives
                     ' {"ON","ON","OFF","OFF"}.
                     WithVariable("AL2A_IN_4020_8", "3", Sub() OpenSlaveIO(form))
                     Assert.Equal({"ON", "ON", "OFF", "OFF"}, Texts(SlaveIns(form)))
                     Assert.All(Texts(SlaveOuts(form)), Sub(t) Assert.Contains(t, {"ON", "OFF"}))
                 End Sub)
    End Sub

    <Fact>
    Public Sub SlaveOutputsToggleOneAtATime()
        WithForm(Sub(form)
                     OpenSlaveIO(form)
                     ToggleEach({form.Button_SlaveOut0, form.Button_SlaveOut1, form.Button_SlaveOut2, form.Button_SlaveOut3}, SlaveOuts(form))
                 End Sub)
    End Sub

    <Fact>
    Public Sub SlaveReadFollowsTheInputAndCloseClearsTheLabels()
        WithForm(Sub(form)
                     OpenSlaveIO(form)
                     ' The value 8 is binary 1000, so only input 3 reads ON.
                     WithVariable("AL2A_IN_4020_8", "8", Sub() form.Button_ReadSlaveIn0.PerformClick())
                     Assert.Equal({"OFF", "OFF", "OFF", "ON"}, Texts(SlaveIns(form)))

                     form.Button_CloseSlaveIO.PerformClick()
                     Assert.All(Texts(SlaveOuts(form)).Concat(Texts(SlaveIns(form))), Sub(t) Assert.Equal("", t))
                     ' After Close, the read button is disabled along with the emptied labels.
                     Assert.False(form.Button_ReadSlaveIn0.Enabled)
                     OpenSlaveIO(form)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowReleasesTheUnitAndPorts()
        ' Neither window clicks a Close button. The second pass therefore checks that both opens
        ' succeed again after the first window was only closed.
        For Each time In {1, 2}
            WithForm(Sub(form)
                         OpenExtIO(form)
                         OpenSlaveIO(form)
                     End Sub)
        Next
    End Sub
End Class
