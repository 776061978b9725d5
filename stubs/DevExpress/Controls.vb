' Stand-in for DevExpress XtraEditors SimpleButton (Button; ImageOptions.Image shows on the button), PanelControl
' (Panel container, ISupportInitialize; BorderStyle NoBorder hides the frame) and LabelControl (Label).

Imports System.ComponentModel

Namespace DevExpress.XtraEditors

    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            ImageOptions = New SimpleButtonImageOptions(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject()
        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
        Public ReadOnly Property LookAndFeel As New LookAndFeelSettings()
        ''' <summary>
        ''' ToolTip is only stored in this stub and no hint appears on hover, unlike DevExpress,
        ''' which shows it when the pointer rests on the button.
        ''' </summary>
        Public Property ToolTip As String = ""
    End Class

    Public Class SimpleButtonImageOptions
        Private ReadOnly owner As SimpleButton

        Friend Sub New(owner As SimpleButton)
            Me.owner = owner
        End Sub

        Public Property Image As Image
            Get
                Return owner.Image
            End Get
            Set(value As Image)
                owner.Image = value
            End Set
        End Property

        Public Property Location As ImageLocation
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private mBorderStyle As Global.DevExpress.XtraEditors.Controls.BorderStyles

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public ReadOnly Property LookAndFeel As New LookAndFeelSettings()

        Public Shadows Property BorderStyle As Global.DevExpress.XtraEditors.Controls.BorderStyles
            Get
                Return mBorderStyle
            End Get
            Set(value As Global.DevExpress.XtraEditors.Controls.BorderStyles)
                mBorderStyle = value
                MyBase.BorderStyle = If(value = Global.DevExpress.XtraEditors.Controls.BorderStyles.NoBorder,
                                        System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
    End Class

End Namespace
