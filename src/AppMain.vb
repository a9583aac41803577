' Main attaches shared handlers to StrataFrame application events, then calls RunApplication,
' which drives startup through them. SetDataSources sets the connection key and one required SQL
' client data source, InitApplication adds Form1 to the startup forms and sets the message locale,
' and ShowGateway turns the gateway off after the main form closes. The login and exception
' handlers have empty bodies.
Imports MicroFour

Public NotInheritable Class AppMain
	' Main entry point.
	<STAThread()> _
	Public Shared Sub Main()
		' Turn on Windows XP visual styles.
		System.Windows.Forms.Application.EnableVisualStyles()
		AddHandler StrataFrame.Application.StrataFrameApplication.ShowGateway, AddressOf ShowGateway
		AddHandler StrataFrame.Application.StrataFrameApplication.InitializingApplication, AddressOf InitApplication
		AddHandler StrataFrame.Application.StrataFrameApplication.SetDataSources, AddressOf SetDataSources
		AddHandler StrataFrame.Application.StrataFrameApplication.UnhandledExceptionFound, AddressOf UnhandledExceptionFound
		AddHandler StrataFrame.Application.StrataFrameApplication.ShowLoginAndInitializeForm, AddressOf ShowLoginAndInitMainForm
		' All handlers are attached before this call so they are in place while it runs; the End
		' statement after it stops the process once it returns.
		StrataFrame.Application.StrataFrameApplication.RunApplication()
		End

	End Sub

	Private Shared Sub SetDataSources()
		StrataFrame.Data.ConnectionManager.ApplicationKey = "WaitWindowTest"
		StrataFrame.Data.ConnectionManager.ApplicationDefaultTitle = "WaitWindowTest Connection"
		StrataFrame.Data.ConnectionManager.ApplicationDefaultDescription = "This application connection is used by WaitWindowTest"
		StrataFrame.Data.ConnectionManager.AddRequiredDataSourceItem("", "SQL Connection", StrataFrame.Data.DataSourceTypeOptions.SqlClientConnection, "MyDatabase", "This connection is used by WindowsApplication1.")
	End Sub

	Private Shared Sub ShowGateway(ByVal e As StrataFrame.Application.ShowGatewayEventArgs)
		e.ShowGatewayAfterMainFormClose = False
	End Sub

	Private Shared Sub ShowLoginAndInitMainForm(ByVal e As StrataFrame.Application.ShowLoginAndInitFormEventArgs)
	End Sub

	Private Shared Sub InitApplication(ByVal e As StrataFrame.Application.InitializingApplicationEventArgs)
		e.Forms.Add(GetType(Form1))
		StrataFrame.UI.Localization.MessageKeyType = StrataFrame.Messaging.MessageKeyDataType.StringKey
		' Looks up the language under the same key set as ApplicationKey above.
		StrataFrame.UI.Localization.MessageLocaleID = StrataFrame.UI.Localization.GetActiveLanguage("WaitWindowTest")
	End Sub

	Private Shared Sub UnhandledExceptionFound(ByVal e As StrataFrame.Application.UnhandledExceptionFoundEventArgs)

	End Sub

End Class
