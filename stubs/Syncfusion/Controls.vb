' Stands in for the Syncfusion Windows Forms controls the Designer files use: plain WinForms controls
' with the extra look-only properties as auto-properties.
Imports System.ComponentModel
Imports System.Drawing
Imports WF = System.Windows.Forms

Namespace Syncfusion.Windows.Forms
    Public Enum ButtonAppearance
        Metro
        Office2010
        Office2016
    End Enum

    Public Enum VisualStyle
        Metro
    End Enum

    Public Class ButtonAdv
        Inherits WF.Button
        Public Shadows Property Appearance As ButtonAppearance
        Public Property BeforeTouchSize As Size
        Public Property IsBackStageButton As Boolean
        Public Property MetroColor As Color
        Public Property UseVisualStyle As Boolean
        Public Property ThemeName As String
    End Class
End Namespace

Namespace Syncfusion.Windows.Forms.Tools
    Public Enum CheckBoxAdvStyle
        Metro
        Office2007
    End Enum
    Public Enum RadioButtonAdvStyle
        Metro
    End Enum
    Public Enum ProgressBarStyles
        WaitingGradient
        Waiting
        Metro
    End Enum
    Public Enum ProgressBarBackgroundStyles
        ExtendedBackStyle
        Solid
        Tube
    End Enum
    Public Enum ProgressBarTextStyles
        Text
        Percentage
    End Enum
    Public Enum ToolStripExStyle
        VS2010
        Office2007
    End Enum
    Public Enum CaptionAlignment
        Far
        Center
    End Enum
    Public Enum CaptionStyle
        Simple
        Glass
    End Enum
    Public Enum CaptionTextStyle
        LowerCase
        Glass
    End Enum
    Public Enum LauncherStyle
        VS2010
        Office12
    End Enum

    Public Class CheckBoxAdv
        Inherits WF.CheckBox
        Implements ISupportInitialize
        Public Property BeforeTouchSize As Size
        Public Property DrawFocusRectangle As Boolean
        Public Property ImageCheckBoxSize As Size
        Public Property MetroColor As Color
        Public Property Style As CheckBoxAdvStyle
        Public Property ThemesEnabled As Boolean
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadioButtonAdv
        Inherits WF.RadioButton
        Implements ISupportInitialize
        Public Event CheckChanged As EventHandler
        Public Property BeforeTouchSize As Size
        Public Property DrawFocusRectangle As Boolean
        Public Property ImageCheckBoxSize As Size
        Public Property MetroColor As Color
        Public Property Style As RadioButtonAdvStyle
        Public Property ThemesEnabled As Boolean
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent CheckChanged(Me, e)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ComboBoxAdv
        Inherits WF.ComboBox
        Implements ISupportInitialize
        Public Property BeforeTouchSize As Size
        Public Property Style As Syncfusion.Windows.Forms.VisualStyle
        Public Property Border3DStyle As WF.Border3DStyle
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class NumericUpDownExt
        Inherits WF.NumericUpDown
        Public Property BeforeTouchSize As Size
        Public Property BorderColor As Color
        Public Property MetroColor As Color
        Public Property VisualStyle As Syncfusion.Windows.Forms.VisualStyle
    End Class

    Public Class ProgressBarAdv
        Inherits WF.ProgressBar
        Implements ISupportInitialize
        Public Property BackGradientEndColor As Color
        Public Property BackGradientStartColor As Color
        Public Property BackgroundStyle As ProgressBarBackgroundStyles
        Public Property BackMultipleColors As Color()
        Public Property BackSegments As Boolean
        Public Property BackTubeEndColor As Color
        Public Property BackTubeStartColor As Color
        Public Property BorderColor As Color
        Public Property BorderStyle As WF.BorderStyle
        Public Property CustomText As String
        Public Property CustomWaitingRender As Boolean
        Public Property FontColor As Color
        Public Property ForegroundImage As Image
        Public Property GradientEndColor As Color
        Public Property GradientStartColor As Color
        Public Property MultipleColors As Color()
        Public Property ProgressStyle As ProgressBarStyles
        Public Property SegmentWidth As Integer
        ''' <summary>
        ''' TextStyle and CustomText are only stored: the bar is drawn as a plain WinForms
        ''' ProgressBar with no percentage or text on it, unlike Syncfusion, which draws them.
        ''' </summary>
        Public Property TextStyle As ProgressBarTextStyles
        Public Property ThemesEnabled As Boolean
        Public Property TubeEndColor As Color
        Public Property TubeStartColor As Color
        Public Property WaitingGradientWidth As Integer
        Public Overloads Sub Increment()
            Increment([Step])
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextBoxExt
        Inherits WF.TextBox
        Implements ISupportInitialize
        Public Enum theme
            [Default]
            Metro
        End Enum
        Public Property BeforeTouchSize As Size
        Public Property Metrocolor As Color
        Public Property Style As theme
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ToolStripEx
        Inherits WF.ToolStrip
        Public Enum ColorScheme
            Silver
            Blue
        End Enum
        Public Sub New()
            MyBase.New()
        End Sub
        Public Property CaptionAlignment As CaptionAlignment
        Public Property CaptionFont As Font
        Public Property CaptionStyle As CaptionStyle
        Public Property CaptionTextStyle As CaptionTextStyle
        Public Property Image As Image
        Public Property LauncherStyle As LauncherStyle
        Public Property Office12Mode As Boolean
        Public Property OfficeColorScheme As ColorScheme
        Public Property ShowCaption As Boolean
        Public Property ShowLauncher As Boolean
        Public Property VisualStyle As ToolStripExStyle
    End Class
End Namespace
