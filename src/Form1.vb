' Reads and toggles the DWORD AllowInsecureGuestAuth under the LanmanWorkstation parameters key in
' HKLM, showing its state on one button and in a status log. On load the form checks for the
' administrator role and offers to relaunch elevated. It then reads the value to set the button's
' colour and caption and the two flags. The click handler uses those flags to choose whether to
' write 1 or 0, then updates them so the next click writes the other value.
Imports System.Security.Principal
Imports Microsoft.Win32

Public Class Form1
    ''' <summary>
    ''' On load this is true whenever the value exists, even if it is 0. After that, each click sets
    ''' it to match what was written: true for 1, false for 0.
    ''' </summary>
    Dim dostupIsOn As Boolean
    ''' <summary>
    ''' True when the value was read as 1 on load, or after a click wrote 1; writing 0 does not
    ''' clear it.
    ''' </summary>
    Dim isKey As Boolean
    Dim keyPath As String = "SYSTEM\CurrentControlSet\Services\LanmanWorkstation\Parameters"
    Dim valueName As String = "AllowInsecureGuestAuth"


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StatText.Text = Now & " Start"
        Me.Text = lMainformCaption

        Dim identity As WindowsIdentity = WindowsIdentity.GetCurrent()
        Dim principal As New WindowsPrincipal(identity)

        If principal.IsInRole(WindowsBuiltInRole.Administrator) Then
            StatText.Text += vbCrLf + "✅ Программа запущена с правами администратора."
        Else
            StatText.Text += vbCrLf + "⚠️ Программа БЕЗ прав администратора!"
            ' Without elevation the button is disabled, so the HKLM write in the click handler is
            ' not reached.
            Dostup.Enabled = False

            Dim result As DialogResult = MessageBox.Show(
                "Для работы с реестром нужны права администратора. Перезапустить с правами?",
                "Запуск",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Warning)

            If result = DialogResult.Yes Then
                Try
                    Dim psi As New ProcessStartInfo(Application.ExecutablePath)
                    ' The "runas" verb makes Windows show the UAC elevation prompt; if the user
                    ' declines, Process.Start throws and the catch shows the error.
                    psi.Verb = "runas"
                    Process.Start(psi)
                    ' Exit runs only after the elevated copy has started, so the unelevated
                    ' instance closes and one window stays open.
                    Application.Exit()
                Catch ex As Exception
                    MessageBox.Show("Не удалось запустить с правами администратора.", "Ошибка", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If

        ' The key is opened read-only, so this works without elevation; the result is Nothing when
        ' the key path is missing.
        Dim keyHKLM As RegistryKey = Registry.LocalMachine.OpenSubKey(keyPath, False)

        If keyHKLM IsNot Nothing Then
            Dim value = keyHKLM.GetValue(valueName)

            If value IsNot Nothing Then
                ' A stored 1 gives a green "close access" button and isKey true; any other number,
                ' such as 0 or 2, gives red.
                Dim number As Integer = Convert.ToInt32(value)
                StatText.Text += vbCrLf + "Значение существует: " & number.ToString
                dostupIsOn = True
                If number = 1 Then
                    Dostup.BackColor = Color.Green
                    Dostup.ForeColor = Color.White
                    Dostup.Text = "Закрыть доступ"
                    isKey = True
                Else
                    Dostup.BackColor = Color.Red
                    Dostup.ForeColor = Color.White
                    Dostup.Text = "Открыть доступ"
                    isKey = False
                End If
            Else
                StatText.Text += vbCrLf + "Значение не существует."
                Dostup.BackColor = Color.Red
                Dostup.ForeColor = Color.White
                Dostup.Text = "Создать и открыть доступ"
                dostupIsOn = False
                isKey = False
            End If
            keyHKLM.Close()
        Else
            StatText.Text += vbCrLf + "Значение не существует."
            Dostup.BackColor = Color.Red
            Dostup.ForeColor = Color.White
            Dostup.Text = "Создать и открыть доступ"
            StatText.Text += vbCrLf + "Ключ не найден."
            dostupIsOn = False
            isKey = False
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Dostup_Click(sender As Object, e As EventArgs) Handles Dostup.Click
        ' The key is opened writable, and the path is created if it is missing, so the value can
        ' be set even when load found no key.
        Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey(keyPath)

        If key Is Nothing Then
            StatText.Text += vbCrLf + "Не удалось открыть или создать ключ реестра."
            Return
        End If

        ' Trace: load read 1, so both flags are true and this writes 0. The next click sees
        ' dostupIsOn false and writes 1. A missing value leaves both flags false, so the first
        ' click writes 1.
        If Not isKey OrElse Not dostupIsOn Then
            key.SetValue(valueName, 1, RegistryValueKind.DWord)

            Dostup.BackColor = Color.Green
            Dostup.ForeColor = Color.White
            Dostup.Text = "Закрыть доступ"
            StatText.Text += vbCrLf + "Значение установлено: 1"
            dostupIsOn = True
            isKey = True
        Else
            ' isKey is not reset here, but dostupIsOn becomes false, which alone routes the next
            ' click back to writing 1.
            key.SetValue(valueName, 0, RegistryValueKind.DWord)

            Dostup.BackColor = Color.Red
            Dostup.ForeColor = Color.White
            Dostup.Text = "Открыть доступ"
            StatText.Text += vbCrLf + "Значение установлено: 0"
            dostupIsOn = False
        End If

        key.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        Fabout.ShowDialog()
    End Sub
End Class
