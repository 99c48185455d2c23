' Lets the user view and replace the comma-separated fileExts setting that DirectorySearch reads.
' Load fills TextBox1 from the current settings, and OK writes the text back to the entry
' assembly's config file.
Imports System.Configuration
Imports System.Collections.Specialized
Imports System.Reflection

Public Class FileExtensionManagerDialog

	Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		Dim config = ConfigurationManager.OpenExeConfiguration(Assembly.GetEntryAssembly().Location)
		Dim appSettings = CType(config.GetSection("appSettings"), AppSettingsSection)

		' Removing before adding leaves a single fileExts entry holding the text exactly as typed.
		appSettings.Settings.Remove("fileExts")
		appSettings.Settings.Add("fileExts", Me.TextBox1.Text)

		config.Save()

		' Without this refresh, later AppSettings reads would return the cached value, not the
		' saved one.
		ConfigurationManager.RefreshSection("appSettings")

		Me.Close()
	End Sub

	Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub FileExtensionManagerDialog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
		Dim appSettings As NameValueCollection
		appSettings = ConfigurationManager.AppSettings()

		TextBox1.Text = appSettings.Item("fileExts").ToString()

	End Sub

	Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

	End Sub
End Class
