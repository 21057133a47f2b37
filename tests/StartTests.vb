''' <summary>
''' Checks the window's state before Environment is clicked and how the shared DefInstance behaves
''' across a close. Each test runs inside OnUi, so the form is created, shown and closed on the
''' forms' thread, and the first test gathers buttons through AllButtons because they can sit inside
''' container controls.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub WindowStartsWithOnlyEnvironmentAndEnd()
        OnUi(Sub()
                 Dim form As New Smp()
                 Try
                     form.Show()
                     Dim enabled = From b In AllButtons(form) Where b.Enabled Select b.Name
                     ' The names are sorted before comparing, so the result does not depend on the
                     ' order of the controls.
                     Assert.Equal({"Button_End", "Button_Env"}, enabled.OrderBy(Function(n) n).ToArray())
                     Assert.Equal("Please environmental setting.", form.Label_NowAddress.Text)
                 Finally
                     form.Close()
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub DefInstanceIsRebuiltOnceClosed()
        OnUi(Sub()
                 Dim first = Smp.DefInstance
                 Assert.Same(first, Smp.DefInstance)
                 first.Show()
                 first.Close()
                 Assert.True(first.IsDisposed)
                 ' Once Close has disposed the first form, DefInstance returns a new one, and that
                 ' form still needs Environment before Open is enabled.
                 Dim second = Smp.DefInstance
                 Assert.NotSame(first, second)
                 second.Show()
                 second.Button_Env.PerformClick()
                 Assert.True(second.Button_Open.Enabled)
                 second.Close()
             End Sub)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, yielding each button and then any buttons nested among
    ''' its children.
    ''' </summary>
    Private Iterator Function AllButtons(parent As Control) As IEnumerable(Of Button)
        For Each c As Control In parent.Controls
            If TypeOf c Is Button Then Yield DirectCast(c, Button)
            For Each b In AllButtons(c)
                Yield b
            Next
        Next
    End Function
End Class
