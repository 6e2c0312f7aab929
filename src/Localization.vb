''' <summary>
''' Shared interface strings: the window caption used when Form1 loads, an about text that includes
''' the assembly version, and two access-state labels.
''' </summary>
Module Localization

    Dim versn As String = My.Application.Info.Version.ToString

    Public lAbout As String = "Little Reg Editor" & vbCrLf & "Версия: " & versn + vbCrLf & vbCrLf & "Приложение предназначено для редактирования ключа реестра общего доступа к сетевому диску расшаренного например Samba."

    Public lMainformCaption As String = "Little Reg Editor"
    Public lDostupOn As String = "Доступ открыт"
    Public lDostupOf As String = "Доступ закрыт"

End Module
