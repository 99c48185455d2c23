' Lets the user edit the SearchDirList setting: loading fills the text box from appSettings, and
' OK writes the text into the program's config file, saves it and reloads the cached section.
Imports System.Configuration
Imports System.Collections.Specialized
Imports System.Reflection

Public Class SearchDirectoryManagerDialog

	Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		Dim config = ConfigurationManager.OpenExeConfiguration(Assembly.GetEntryAssembly().Location)
		Dim appSettings = CType(config.GetSection("appSettings"), AppSettingsSection)

		' Removing the key first leaves only the new text stored under it.
		appSettings.Settings.Remove("SearchDirList")
		appSettings.Settings.Add("SearchDirList", Me.TextBox1.Text)

		config.Save()

		' Without this, later reads would return the cached pre-save value.
		ConfigurationManager.RefreshSection("appSettings")

		Me.Close()
	End Sub

	Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub SearchDirectoryManagerDialog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
		Dim appSettings As NameValueCollection
		appSettings = ConfigurationManager.AppSettings()

		TextBox1.Text = appSettings.Item("SearchDirList").ToString()

	End Sub
End Class
