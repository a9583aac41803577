' Stand-in for the application framework's message localization settings.
Namespace MicroFour.StrataFrame.Messaging
    Public Enum MessageKeyDataType
        StringKey
    End Enum
End Namespace

Namespace MicroFour.StrataFrame.UI
    Public NotInheritable Class Localization
        Public Shared MessageKeyType As Messaging.MessageKeyDataType
        Public Shared MessageLocaleID As Integer

        ' The locale id of the current UI culture.
        Public Shared Function GetActiveLanguage(ByVal applicationKey As String) As Integer
            Return Globalization.CultureInfo.CurrentUICulture.LCID
        End Function
    End Class
End Namespace
