' Stand-in for DevExpress.XtraEditors (served by no registry here): the form, panel, group and
' editor bases, built on the WinForms controls they wrap (Form, Panel, GroupBox, TextBox, CheckBox).
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors

    ''' <summary>
    ''' Subclasses the WinForms Form, Panel, GroupBox, TextBox and CheckBox; an editor's Properties
    ''' pass MaxLength or Caption on to the control that owns them.
    ''' </summary>
    Public Class XtraForm
        Inherits Form
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Shadows Property BorderStyle As Controls.BorderStyles
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits List(Of Controls.EditorButton)
    End Class

    ''' <summary>The options an editor keeps; MaxLength reaches the editor.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize
        Friend Owner As TextBoxBase
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property Caption As String
            Get
                Return CaptionOwner?.Text
            End Get
            Set(value As String)
                If CaptionOwner IsNot Nothing Then CaptionOwner.Text = value
            End Set
        End Property
        Friend CaptionOwner As Control
        ''' <summary>
        ''' Without a text box owner this reads 0 and drops sets, whereas DevExpress's
        ''' RepositoryItemTextEdit keeps MaxLength in the item itself.
        ''' </summary>
        Public Property MaxLength As Integer
            Get
                Return If(Owner Is Nothing, 0, Owner.MaxLength)
            End Get
            Set(value As Integer)
                If Owner IsNot Nothing Then Owner.MaxLength = value
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox
        Public ReadOnly Property Properties As New RepositoryItem
        Public Sub New()
            Properties.Owner = Me
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Public ReadOnly Property Properties As New RepositoryItem
        Public Sub New()
            Properties.CaptionOwner = Me
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
    End Enum

    Public Class EditorButton
    End Class

End Namespace
