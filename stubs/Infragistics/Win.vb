' Stand-in for the Infragistics NetAdvantage WinForms controls (Infragistics.Win): the
' appearance objects, enums, labels, buttons, group boxes, editors and tool tips that STS uses,
' built on System.Windows.Forms.
Imports System.ComponentModel

Namespace Infragistics.Win
    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum
    Public Enum GradientStyle
        None
        Vertical
        Horizontal
        Elliptical
    End Enum
    Public Enum GradientAlignment
        [Default]
        Element
    End Enum
    Public Enum HeaderStyle
        [Default]
        WindowsXPCommand
    End Enum
    Public Enum TextTrimming
        [Default]
        EllipsisCharacter
    End Enum
    Public Enum ToolTipImage
        [Default]
        None
    End Enum
    Public Enum UIElementBorderStyle
        [Default]
        Solid
        Dotted
    End Enum
    Public Enum EmbeddableElementDisplayStyle
        [Default]
        Office2007
        VisualStudio2005
    End Enum

    ''' <summary>Colours and text placement of a control; BackColor and ForeColor reach the control.</summary>
    Public Class Appearance
        Private m_backColor As Color = Color.Empty
        Private m_foreColor As Color = Color.Empty
        Public Event Changed As EventHandler
        Public Property BackColor() As Color
            Get
                Return m_backColor
            End Get
            Set(ByVal value As Color)
                m_backColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property ForeColor() As Color
            Get
                Return m_foreColor
            End Get
            Set(ByVal value As Color)
                m_foreColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        ''' <summary>
        ''' BackColor2, BorderColor, the gradient, alignment and trimming settings and Image are
        ''' only stored in this stub, since Attach applies just BackColor and ForeColor, whereas
        ''' Infragistics draws the gradient, border, text placement and image.
        ''' </summary>
        Public Property BackColor2 As Color
        Public Property BorderColor As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property TextHAlignAsString As String
        Public Property TextVAlignAsString As String
        Public Property TextTrimming As TextTrimming
        Public Property Image As Object

        ''' <summary>Applies the colours to a control, now and whenever they change.</summary>
        Friend Sub Attach(ByVal ctl As Control)
            Dim apply As EventHandler = Sub(s, e)
                                            If Not m_backColor.IsEmpty Then ctl.BackColor = m_backColor
                                            If Not m_foreColor.IsEmpty Then ctl.ForeColor = m_foreColor
                                        End Sub
            AddHandler Changed, apply
            apply(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinMaskedEdit
    Public Enum MaskMode
        Raw
        IncludeLiterals
        IncludePromptChars
        IncludeBoth
    End Enum
End Namespace

Namespace Infragistics.Win.Misc
    Public Class UltraLabel
        Inherits Label
        Private m_appearance As Appearance
        Public Property Appearance() As Appearance
            Get
                If m_appearance Is Nothing Then Me.Appearance = New Appearance
                Return m_appearance
            End Get
            Set(ByVal value As Appearance)
                m_appearance = value
                value.Attach(Me)
            End Set
        End Property
    End Class

    Public Class UltraButton
        Inherits Button
    End Class

    Public Class UltraGroupBox
        Inherits GroupBox
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinEditors
    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize
        Private m_appearance As Appearance
        Public Property Appearance() As Appearance
            Get
                If m_appearance Is Nothing Then Me.Appearance = New Appearance
                Return m_appearance
            End Get
            Set(ByVal value As Appearance)
                m_appearance = value
                value.Attach(Me)
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraCheckEditor
        Inherits CheckBox
    End Class

    Public Class UltraDateTimeEditor
        Inherits DateTimePicker
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinToolTip
    Public Class UltraToolTipInfo
        ''' <summary>
        ''' The image argument is dropped in this stub, unlike Infragistics, whose tool tip info
        ''' keeps it as the tip's image.
        ''' </summary>
        Public Sub New(ByVal toolTipText As String, ByVal image As ToolTipImage, ByVal title As String, ByVal enabled As DefaultableBoolean)
            Me.ToolTipText = toolTipText
            Me.ToolTipTitle = title
            Me.Enabled = enabled
        End Sub
        Public Property ToolTipText As String
        Public Property ToolTipTitle As String
        Public Property Enabled As DefaultableBoolean
    End Class

    Public Class UltraToolTipManager
        Inherits Component
        Private ReadOnly m_toolTip As New ToolTip
        Private ReadOnly m_infos As New Dictionary(Of Control, UltraToolTipInfo)
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        ''' <summary>
        ''' AutoPopDelay is stored but not used here, because ShowToolTip always hides the tip after
        ''' 3000 ms, while Infragistics takes from this property how long the tip stays.
        ''' </summary>
        Public Property AutoPopDelay As Integer
        Public Property ContainingControl As ContainerControl
        Public Sub SetUltraToolTip(ByVal ctl As Control, ByVal info As UltraToolTipInfo)
            m_infos(ctl) = info
        End Sub
        ''' <summary>Shows the control's tip text unless its info is disabled, below the pointer so
        ''' that a second click of a double click still reaches the control.</summary>
        Public Sub ShowToolTip(ByVal ctl As Control)
            Dim info As UltraToolTipInfo = Nothing
            If m_infos.TryGetValue(ctl, info) AndAlso info.Enabled <> DefaultableBoolean.False AndAlso ctl.IsHandleCreated Then
                m_toolTip.ToolTipTitle = info.ToolTipTitle
                Dim ptTip As Point = ctl.PointToClient(Cursor.Position)
                m_toolTip.Show(info.ToolTipText, ctl, ptTip.X, ptTip.Y + SystemInformation.CursorSize.Height, 3000)
            End If
        End Sub
    End Class
End Namespace
