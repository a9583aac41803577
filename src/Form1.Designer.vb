<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.StandardForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.WaitWindow1 = New MicroFour.StrataFrame.Messaging.WaitWindow(Me.components)
        Me.Button1 = New MicroFour.StrataFrame.UI.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'WaitWindow1
        '
        Me.WaitWindow1.AutoSizeForm = True
        Me.WaitWindow1.DisplayTitle = True
        Me.WaitWindow1.Message = "Testing..."
        Me.WaitWindow1.MessageFont = New System.Drawing.Font("Arial", 9.0!)
        Me.WaitWindow1.ShowInScreen = False
        Me.WaitWindow1.SynchronizingObject = Me
        Me.WaitWindow1.Title = "Testing..."
        Me.WaitWindow1.TitleFont = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.WaitWindow1.WaitWindowLocation = MicroFour.StrataFrame.Messaging.MessagingCardinalPosition.Center
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(207, 233)
        Me.Button1.Name = "Button1"
        Me.Button1.ParentContainer = Me
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Start"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 268)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WaitWindow1 As MicroFour.StrataFrame.Messaging.WaitWindow
    Friend WithEvents Button1 As MicroFour.StrataFrame.UI.Windows.Forms.Button

End Class
