' Stand-in for the application framework's wait window: a small window over the form that shows a
' title and a message while the caller keeps the UI thread busy.
Namespace MicroFour.StrataFrame.Messaging

    Public Enum MessagingCardinalPosition
        Center
    End Enum

    Public Class WaitWindow
        Inherits Component

        Private ReadOnly window As New Form With {.FormBorderStyle = FormBorderStyle.FixedSingle, .ControlBox = False,
            .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual, .Size = New Size(220, 80)}
        Private ReadOnly titleLabel As New Label With {.Dock = DockStyle.Top, .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly messageLabel As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        Private _message As String

        Public Property Title As String
        Public Property DisplayTitle As Boolean
        Public Property TitleFont As Font
        Public Property MessageFont As Font
        Public Property AutoSizeForm As Boolean
        Public Property ShowInScreen As Boolean
        Public Property SynchronizingObject As Form
        Public Property WaitWindowLocation As MessagingCardinalPosition

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            window.Controls.AddRange(New Control() {messageLabel, titleLabel})
        End Sub

        ' Setting it while the window shows changes the text shown at once.
        Public Property Message As String
            Get
                Return _message
            End Get
            Set(ByVal value As String)
                _message = value
                If window.Visible Then Redraw()
            End Set
        End Property

        Public Sub ShowWaitWindow()
            If Not window.Visible Then window.Show(SynchronizingObject)
            Redraw()
        End Sub

        Public Sub HideWaitWindow()
            window.Hide()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then window.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        ' Lays out and paints the window now, centred on the form or the screen, since the caller
        ' blocks the UI thread next.
        Private Sub Redraw()
            titleLabel.Text = Title
            titleLabel.Font = TitleFont
            titleLabel.Visible = DisplayTitle
            titleLabel.Height = If(DisplayTitle, titleLabel.PreferredHeight + 12, 0)
            messageLabel.Text = _message
            messageLabel.Font = MessageFont
            If AutoSizeForm Then
                window.ClientSize = New Size(Math.Max(titleLabel.PreferredWidth, messageLabel.PreferredWidth) + 40,
                                             titleLabel.Height + messageLabel.PreferredHeight + 24)
            End If
            Dim area As Rectangle = If(ShowInScreen, Screen.PrimaryScreen.Bounds, SynchronizingObject.Bounds)
            window.Location = New Point(area.X + (area.Width - window.Width) \ 2, area.Y + (area.Height - window.Height) \ 2)
            window.Refresh()
            System.Windows.Forms.Application.DoEvents()
        End Sub
    End Class

End Namespace
