' Stand-in for the Krypton Toolkit (ComponentFactory.Krypton.Toolkit), which no package registry
' serves. Each control is a thin subclass of its Windows Forms counterpart that holds the members
' the designers set; the styling values are kept but draw nothing of their own.

Public Enum LabelStyle
    NormalControl
    TitleControl
    TitlePanel
    BoldControl
    ItalicControl
    Custom1
End Enum

Public Enum ButtonStyle
    Standalone
    ButtonSpec
End Enum

Public Enum InheritBool
    Inherit
    [True]
    [False]
End Enum

Public Enum PaletteBackStyle
    GridBackgroundList
    GridBackgroundSheet
End Enum

Public Enum PaletteMode
    [Global]
    Office2007Silver
    Custom
End Enum

Public Enum PaletteModeManager
    Office2010Blue
End Enum

Public Enum SeparatorStyle
    LowProfile
    HighProfile
End Enum

''' <summary>The texts and images of a control. Text is the owner's Text.</summary>
Public Class ContentValues
    Private ReadOnly _owner As Control
    Public ExtraText As String = ""
    Public Image As Image
    Public ImageStates As New ImageStateValues

    Public Sub New(owner As Control)
        _owner = owner
    End Sub

    Public Property Text As String
        Get
            Return _owner.Text
        End Get
        Set(value As String)
            _owner.Text = value
        End Set
    End Property
End Class

Public Class ImageStateValues
    Public ImageCheckedNormal, ImageCheckedPressed, ImageCheckedTracking As Image
End Class

Public Class KryptonForm
    Inherits Form
End Class

Public Class KryptonPanel
    Inherits Panel
    Implements ISupportInitialize

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class KryptonLabel
    Inherits Label
    Public LabelStyle As LabelStyle
    Public Palette As KryptonPalette
    Public PaletteMode As PaletteMode
    Public StateCommon As New PaletteState, StateNormal As New PaletteState
    Public ReadOnly Values As ContentValues

    Public Sub New()
        Values = New ContentValues(Me)
        AutoSize = True
    End Sub

    ''' <summary>A multi-line label wraps its text within its parent.</summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        If StateNormal.ShortText.MultiLine = InheritBool.True AndAlso Parent IsNot Nothing Then
            AutoSize = False
            Dim width As Integer = Parent.ClientSize.Width - Left
            Size = New Size(width, TextRenderer.MeasureText(Text, Font, New Size(width, 0), TextFormatFlags.WordBreak).Height)
        End If
    End Sub
End Class

''' <summary>A label whose click raises LinkClicked as a plain EventHandler.</summary>
Public Class KryptonLinkLabel
    Inherits LinkLabel
    Public LabelStyle As LabelStyle
    Public ReadOnly Values As ContentValues
    Public Shadows Event LinkClicked As EventHandler

    Public Sub New()
        Values = New ContentValues(Me)
        AutoSize = True
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        RaiseEvent LinkClicked(Me, e)
    End Sub
End Class

Public Class KryptonCheckBox
    Inherits CheckBox
    Public LabelStyle As LabelStyle
    Public ReadOnly Values As ContentValues

    Public Sub New()
        Values = New ContentValues(Me)
        AutoSize = True
    End Sub
End Class

Public Class KryptonButton
    Inherits Button
    Public ButtonStyle As ButtonStyle
    Public StateNormal As New PaletteState, StateTracking As New PaletteState
    Public ReadOnly Values As ContentValues

    Public Sub New()
        Values = New ContentValues(Me)
    End Sub
End Class

Public Class KryptonTextBox
    Inherits TextBox
    Public PaletteMode As PaletteMode
End Class

Public Class KryptonComboBox
    Inherits ComboBox
End Class

Public Class KryptonDataGridView
    Inherits DataGridView
    Public StateCommon As New PaletteState

    ''' <summary>
    ''' Mono raises CellClick before the click moves the selection; deferred, it comes after the
    ''' selection change, as the real control's does.
    ''' </summary>
    Protected Overrides Sub OnCellClick(e As DataGridViewCellEventArgs)
        BeginInvoke(Sub() MyBase.OnCellClick(e))
    End Sub
End Class

''' <summary>Panel1 and Panel2 are KryptonPanels filling the split panels.</summary>
Public Class KryptonSplitContainer
    Inherits SplitContainer
    Public SeparatorStyle As SeparatorStyle
    Public Shadows ReadOnly Panel1 As New KryptonPanel With {.Dock = DockStyle.Fill}
    Public Shadows ReadOnly Panel2 As New KryptonPanel With {.Dock = DockStyle.Fill}

    Public Sub New()
        MyBase.Panel1.Controls.Add(Panel1)
        MyBase.Panel2.Controls.Add(Panel2)
    End Sub

    ''' <summary>Zero, which Windows Forms refuses, leaves the thinnest splitter.</summary>
    Public Shadows Property SplitterWidth As Integer
        Get
            Return MyBase.SplitterWidth
        End Get
        Set(value As Integer)
            MyBase.SplitterWidth = Math.Max(1, value)
        End Set
    End Property
End Class

Public Class KryptonManager
    Inherits Component
    Public GlobalPaletteMode As PaletteModeManager

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub
End Class
