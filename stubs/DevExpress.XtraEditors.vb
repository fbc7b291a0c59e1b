' Stand-in for the DevExpress.XtraEditors controls that the forms use, which no registry here serves:
' plain Windows Forms controls with only the members that the designers call.
Namespace DevExpress.XtraEditors

    ''' <summary>
    ''' A form. Mono centres a form after its Load event, where Windows does it before: this centres it
    ''' first, so that a position set in Load stays.
    ''' </summary>
    Public Class XtraForm
        Inherits Form

        Protected Overrides Sub OnLoad(e As EventArgs)
            If StartPosition = FormStartPosition.CenterScreen Then
                CenterToScreen()
                StartPosition = FormStartPosition.Manual
            End If
            MyBase.OnLoad(e)
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
    End Class

    ''' <summary>A label that sizes itself to its text.</summary>
    Public Class LabelControl
        Inherits Label

        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    ''' <summary>The Properties of an editor; Caption is the text shown beside a check box.</summary>
    Public Class EditProperties
        Implements ISupportInitialize

        Private ReadOnly Owner As Control

        Public Sub New(Owner As Control)
            Me.Owner = Owner
        End Sub

        Public Property Caption As String
            Get
                Return Owner.Text
            End Get
            Set(value As String)
                Owner.Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Public ReadOnly Property Properties As New EditProperties(Me)
    End Class

    ''' <summary>A multi-line text box that wraps its text and scrolls when it is long.</summary>
    Public Class MemoEdit
        Inherits TextBox

        Public ReadOnly Property Properties As New EditProperties(Me)

        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Vertical
        End Sub
    End Class

End Namespace
