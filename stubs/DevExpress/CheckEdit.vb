' Stand-in for DevExpress XtraEditors CheckEdit: a WinForms CheckBox whose Properties object (ISupportInitialize)
' carries the caption (shown as Text), appearance and RadioGroupIndex. CheckEdits of the same parent with the same
' RadioGroupIndex (>= 0) are exclusive: a click only checks, and checking one first unchecks the others (each
' raising CheckedChanged) before raising its own CheckedChanged.

Imports System.ComponentModel

Namespace DevExpress.XtraEditors

    Public Class CheckEdit
        Inherits CheckBox

        Public Sub New()
            Properties = New CheckEditProperties(Me)
        End Sub

        Public ReadOnly Property Properties As CheckEditProperties

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = value IsNot Nothing AndAlso value IsNot DBNull.Value AndAlso CBool(value)
            End Set
        End Property

        Private ReadOnly Property InRadioGroup As Boolean
            Get
                Return Properties IsNot Nothing AndAlso Properties.RadioGroupIndex >= 0
            End Get
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If InRadioGroup Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If InRadioGroup AndAlso Checked AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim other As CheckEdit = TryCast(c, CheckEdit)
                    If other IsNot Nothing AndAlso other IsNot Me AndAlso other.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then
                        other.Checked = False
                    End If
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    Public Class CheckEditProperties
        Implements ISupportInitialize

        Private ReadOnly owner As CheckEdit
        Private mRadioGroupIndex As Integer = -1
        Private mAutoWidth As Boolean

        Friend Sub New(owner As CheckEdit)
            Me.owner = owner
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject()
        Public ReadOnly Property CheckBoxOptions As New CheckBoxOptions()

        Public Property Caption As String
            Get
                Return owner.Text
            End Get
            Set(value As String)
                owner.Text = value
            End Set
        End Property

        Public Property AutoWidth As Boolean
            Get
                Return mAutoWidth
            End Get
            Set(value As Boolean)
                mAutoWidth = value
                owner.AutoSize = value
            End Set
        End Property

        Public Property RadioGroupIndex As Integer
            Get
                Return mRadioGroupIndex
            End Get
            Set(value As Integer)
                mRadioGroupIndex = value
                owner.AutoCheck = value < 0
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Appearance reaches the control only here, so changes made to it after EndInit are
            ' never shown in this stub, unlike DevExpress, where appearance changes repaint the
            ' editor at any time.
            Appearance.ApplyTo(owner)
        End Sub
    End Class

End Namespace
