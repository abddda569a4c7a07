' At startup, reads the saved language from the current user's registry settings key and sets
' AppLang and the startup thread's UI culture to match.
Imports Microsoft.Win32

Namespace My

    Partial Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Creating the key first guarantees OpenSubKey below finds it instead of returning
            ' Nothing.
            Using createdKey As RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(SettingsKey)
            End Using
            Dim subKey As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(SettingsKey, True)
            ' A missing value falls back to "En".
            Dim Language As String = CStr(subKey.GetValue("Program Language", "En"))

            ' Both sides are uppercased, so "en" or "EN" also match; an unrecognised value leaves
            ' AppLang and the culture unchanged.
            If Language.ToUpper = "de".ToUpper Then
                AppLang = AppLangEnm.Arabic
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("de")
            ElseIf Language.ToUpper = "En".ToUpper Then
                AppLang = AppLangEnm.English
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("En")
            ElseIf Language.ToUpper = "AR-sa".ToUpper Then
                AppLang = AppLangEnm.Arabic
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("AR-sa")
            End If

            subKey.Close()

        End Sub

    End Class


End Namespace
