Imports Microsoft.Win32

''' <summary>
''' SELITEM is the current row in both station lists. Every field here is shared by all forms and
''' outlives them, so tests must reset what they change.
''' </summary>
Module AppData
    Public APPPATH As String = Application.StartupPath
    Public DJsource As String = ""
    Public DJsrc As New ArrayList
    Public SELITEM As Integer = 0
    Public SELITEM_LAST As Integer = -1
    ''' <summary>
    ''' Transparency in percent. The tests expect the strip's opacity to equal iTrans / 100, so 60
    ''' gives 0.6.
    ''' </summary>
    Public iTrans As Integer = 80
    Public MeineFarbe As Color = Color.White
    Public BleibOben As Boolean = False
    Public DontClose As Boolean = False
    Public ShowListe As Boolean = False
    Public isNewSong As Boolean = False
    Public ShowMeUpdate As Boolean = False
    Public GOD As Boolean = False
    Public TodayListeners As String = ""
    Public WERBETEXT As String = ""
    Public WERBELINK As String = ""

    Const RUNKEY As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>
    ''' Values are kept in the per-user Visual Basic settings store under ExploRadio\Settings. The
    ''' result is always a String, and def, as text, is returned when the key is missing, so callers
    ''' that assign it to an Integer or Boolean rely on implicit conversion.
    ''' </summary>
    Function LoadSettings(ByVal key As String, ByVal def As Object) As String
        Return GetSetting("ExploRadio", "Settings", key, def)
    End Function

    Sub SaveSettings(ByVal key As String, ByVal value As Object)
        SaveSetting("ExploRadio", "Settings", key, value)
    End Sub

    Function IsAutorun() As CheckState
        ' OpenSubKey gives Nothing when the Run key does not exist, and that counts as not started
        ' with the system.
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(RUNKEY)
            If k IsNot Nothing AndAlso k.GetValue("ExploRadio") IsNot Nothing Then Return CheckState.Checked
        End Using
        Return CheckState.Unchecked
    End Function

    Sub AddToAutorun()
        Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(RUNKEY)
            k.SetValue("ExploRadio", Application.ExecutablePath)
        End Using
    End Sub

    Sub RemoveAutorun()
        Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(RUNKEY)
            ' The False argument makes DeleteValue do nothing when the value is absent, instead of
            ' throwing.
            k.DeleteValue("ExploRadio", False)
        End Using
    End Sub

    Function Laden(ByVal path As String) As String
        Return IO.File.ReadAllText(path)
    End Function

    ' Seconds as "hh:mm:ss".
    Function ConvertTime(ByVal seconds As Double) As String
        ' Int drops the fraction. For 3665.7, s is 3665: 3665 \ 3600 = 1 hour, (3665 \ 60) Mod 60
        ' = 1 minute, 3665 Mod 60 = 5 seconds, giving "01:01:05". Hours above 99 print with more
        ' than two digits.
        Dim s As Long = Int(seconds)
        Return Format(s \ 3600, "00") & ":" & Format((s \ 60) Mod 60, "00") & ":" & Format(s Mod 60, "00")
    End Function

End Module
