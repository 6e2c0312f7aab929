''' <summary>
''' Drives Form1 as the program makes it, against Mono's registry (run as root). The tests share
''' one registry key, so they stay in one class, which xunit runs in sequence.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Const keyPath As String = "SYSTEM\CurrentControlSet\Services\LanmanWorkstation\Parameters"
    Const valueName As String = "AllowInsecureGuestAuth"

    Public Sub New()
        ' xunit builds a new instance for each test, so this runs before every test and each
        ' starts with no key; False keeps an already missing key from throwing.
        Registry.LocalMachine.DeleteSubKeyTree(keyPath, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removes whatever the test wrote, so the next test again starts from a missing key.
        Registry.LocalMachine.DeleteSubKeyTree(keyPath, False)
    End Sub

    ''' <summary>
    ''' The form is shown, not only built, so its Load event runs before any assertion; the caller
    ''' owns the form and disposes it.
    ''' </summary>
    Private Shared Function Started() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    <Theory>
    <InlineData(False, Nothing, "Создать и открыть доступ", "Red", "Ключ не найден.")>
    <InlineData(True, Nothing, "Создать и открыть доступ", "Red", "Значение не существует.")>
    <InlineData(True, 1, "Закрыть доступ", "Green", "Значение существует: 1")>
    <InlineData(True, 0, "Открыть доступ", "Red", "Значение существует: 0")>
    Public Sub StartShowsTheStoredState(keyExists As Boolean, stored As Object, caption As String, colour As String, lastLog As String)
        ' The four cases are: no key, a key with no value, a DWord of 1, and a DWord of 0.
        If keyExists Then
            Using key = Registry.LocalMachine.CreateSubKey(keyPath)
                If stored IsNot Nothing Then key.SetValue(valueName, stored, RegistryValueKind.DWord)
            End Using
        End If
        Using form = Started()
            Assert.Equal(caption, form.Dostup.Text)
            Assert.Equal(colour, form.Dostup.BackColor.Name)
            ' StatText gathers log lines, so only its ending is checked.
            Assert.EndsWith(lastLog, form.StatText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ButtonCreatesTheValueAndSwitchesIt()
        Using form = Started()
            ' Starting with no key, the first click creates the value as 1 and later clicks toggle
            ' it: 1, then 0, then 1, each stored as a DWord.
            For Each expected In {1, 0, 1}
                form.Dostup.PerformClick()
                Using key = Registry.LocalMachine.OpenSubKey(keyPath)
                    Assert.Equal(expected, key.GetValue(valueName))
                    Assert.Equal(RegistryValueKind.DWord, key.GetValueKind(valueName))
                End Using
                Assert.EndsWith("Значение установлено: " & expected, form.StatText.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub FileExitClosesTheWindow()
        ' No Using here: closing a shown, non-modal form disposes it.
        Dim form = Started()
        form.ExitToolStripMenuItem.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpAboutShowsNameVersionAndDescription()
        Dim shown As String = Nothing
        Dim closer As New Timer With {.Interval = 200}
        ' The tick must come while the about window is open, so it reads the text and closes the
        ' window; stopping first keeps it from firing again.
        AddHandler closer.Tick, Sub()
                                    closer.Stop()
                                    Dim about = Application.OpenForms.OfType(Of Fabout)().Single()
                                    shown = about.AboutText.Text
                                    about.Close()
                                End Sub
        Using form = Started()
            closer.Start()
            form.AboutToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(lAbout, shown)
        Assert.Contains("Версия: " & GetType(Form1).Assembly.GetName().Version.ToString, shown)
    End Sub
End Class
