' Stands in for DevExpress WinForms (DevExpress.XtraEditors.Repository), which no registry serves:
' the settings objects (Properties) of the editors, written from the suite's callers. A change to a
' setting an editor shows raises PropertiesChanged so the editor can follow it.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    Public Class ContextImageOptions
        Public Property AllowGlyphSkinning As DefaultBoolean
        Public Property Image As Image
        Public Property SvgImage As Svg.SvgImage
    End Class

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

    ''' <summary>Mask settings by name; kept, not applied.</summary>
    Public Class MaskSettings
        Private ReadOnly mValues As New Dictionary(Of String, Object)
        Public Sub [Set](name As String, value As Object)
            mValues(name) = value
        End Sub
    End Class

    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize
        Private mReadOnly As Boolean
        Public Event PropertiesChanged As EventHandler
        Public Property Name As String
        Public Property AutoHeight As Boolean = True
        Public Property AllowFocused As Boolean = True
        Public Property AllowGlyphSkinning As DefaultBoolean
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property ContextImageOptions As New ContextImageOptions

        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(value As Boolean)
                mReadOnly = value
                OnChanged()
            End Set
        End Property

        Protected Sub OnChanged()
            RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private mUseSystemPasswordChar As Boolean
        Private mTextEditStyle As TextEditStyles
        Public Property NullValuePrompt As String
        Public ReadOnly Property Mask As New MaskProperties
        Public ReadOnly Property MaskSettings As New MaskSettings

        Public Property UseSystemPasswordChar As Boolean
            Get
                Return mUseSystemPasswordChar
            End Get
            Set(value As Boolean)
                mUseSystemPasswordChar = value
                OnChanged()
            End Set
        End Property

        Public Property TextEditStyle As TextEditStyles
            Get
                Return mTextEditStyle
            End Get
            Set(value As TextEditStyles)
                mTextEditStyle = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Sub New()
            AddHandler Buttons.CollectionChanged, Sub() OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
        Public Property PopupSizeable As Boolean = True
        Public Property ShowPopupCloseButton As Boolean = True
        Public Property PopupFormSize As Size
        Public Property PopupFormMinSize As Size
        Public Property PopupWidthMode As PopupWidthMode
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase
        Public Property PopupControl As PopupContainerControl
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase
        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Sub New()
            AddHandler Items.CollectionChanged, Sub() OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox
        ''' <summary>
        ''' In this stub, Items here is a second list beside the base class's Items, so items added
        ''' through a RepositoryItemComboBox reference land in the other list. In DevExpress, both
        ''' names reach one ImageComboBoxItemCollection.
        ''' </summary>
        Public Shadows ReadOnly Property Items As New ImageComboBoxItemCollection
        Public Property GlyphAlignment As HorzAlignment
        Public Sub New()
            AddHandler Items.CollectionChanged, Sub() OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
        Private mMinValue, mMaxValue As Decimal
        Private mIsFloatValue As Boolean = True

        Public Property MinValue As Decimal
            Get
                Return mMinValue
            End Get
            Set(value As Decimal)
                mMinValue = value
                OnChanged()
            End Set
        End Property

        Public Property MaxValue As Decimal
            Get
                Return mMaxValue
            End Get
            Set(value As Decimal)
                mMaxValue = value
                OnChanged()
            End Set
        End Property

        Public Property IsFloatValue As Boolean
            Get
                Return mIsFloatValue
            End Get
            Set(value As Boolean)
                mIsFloatValue = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class CheckBoxOptions
        Public Property Style As CheckBoxStyle
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private mCaption As String = ""
        Public Property CheckStyle As CheckStyles
        Public Property RadioGroupIndex As Integer = -1
        Public Property FullFocusRect As Boolean
        Public ReadOnly Property CheckBoxOptions As New CheckBoxOptions

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Private mMinimum As Integer
        Private mMaximum As Integer = 100

        Public Property Minimum As Integer
            Get
                Return mMinimum
            End Get
            Set(value As Integer)
                mMinimum = value
                OnChanged()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return mMaximum
            End Get
            Set(value As Integer)
                mMaximum = value
                OnChanged()
            End Set
        End Property
    End Class

End Namespace
