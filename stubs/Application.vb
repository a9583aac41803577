' Stand-in for the application framework's start-up that AppMain hands the program to.
Namespace MicroFour.StrataFrame.Application

    Public NotInheritable Class StrataFrameApplication
        Public Shared Event SetDataSources()
        Public Shared Event InitializingApplication(ByVal e As InitializingApplicationEventArgs)
        Public Shared Event ShowGateway(ByVal e As ShowGatewayEventArgs)
        Public Shared Event ShowLoginAndInitializeForm(ByVal e As ShowLoginAndInitFormEventArgs)
        Public Shared Event UnhandledExceptionFound(ByVal e As UnhandledExceptionFoundEventArgs)

        ' Raises the start-up events, then runs the first registered form as the main form until it
        ' closes, again for as long as the gateway is to be shown after it.
        Public Shared Sub RunApplication()
            AddHandler System.Windows.Forms.Application.ThreadException,
                Sub(sender, e) RaiseEvent UnhandledExceptionFound(New UnhandledExceptionFoundEventArgs(e.Exception))
            Try
                RaiseEvent SetDataSources()
                Dim init As New InitializingApplicationEventArgs()
                RaiseEvent InitializingApplication(init)
                Dim gateway As New ShowGatewayEventArgs()
                Do
                    RaiseEvent ShowGateway(gateway)
                    RaiseEvent ShowLoginAndInitializeForm(New ShowLoginAndInitFormEventArgs())
                    System.Windows.Forms.Application.Run(CType(Activator.CreateInstance(init.Forms(0)), Form))
                Loop While gateway.ShowGatewayAfterMainFormClose
            Catch ex As Exception
                RaiseEvent UnhandledExceptionFound(New UnhandledExceptionFoundEventArgs(ex))
            End Try
        End Sub
    End Class

    Public Class InitializingApplicationEventArgs
        Inherits EventArgs
        ' The application's form types; the first one is the main form.
        Public ReadOnly Forms As New List(Of Type)
    End Class

    Public Class ShowGatewayEventArgs
        Inherits EventArgs
        Public ShowGatewayAfterMainFormClose As Boolean = True
    End Class

    Public Class ShowLoginAndInitFormEventArgs
        Inherits EventArgs
    End Class

    Public Class UnhandledExceptionFoundEventArgs
        Inherits EventArgs
        Public ReadOnly Exception As Exception

        Public Sub New(ByVal exception As Exception)
            Me.Exception = exception
        End Sub
    End Class

End Namespace
