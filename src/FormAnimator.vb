Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>
''' Manages the showing, closing and resizing of a form using an animation effect.
''' </summary>
Public NotInheritable Class FormAnimator
#Region "API"
  ''' <summary>
  ''' Win32 AnimateWindow flags. AW_HIDE hides the window and AW_ACTIVATE shows and activates it.
  ''' Each call combines exactly one of them with the method and direction bits.
  ''' </summary>
  Private Const AW_HIDE As Integer = &H10000
  Private Const AW_ACTIVATE As Integer = &H20000
  <DllImport("user32", EntryPoint:="AnimateWindow")> _
  Private Shared Function AnimateWindowApi(ByVal hWnd As IntPtr, _
    ByVal dwTime As Integer, ByVal dwFlags As Integer) As Boolean
  End Function
  ''' <summary>Where user32 is missing (Mono), the form shows and hides without the animation.</summary>
  Private Shared Function AnimateWindow(ByVal hWnd As IntPtr, ByVal dwTime As Integer, ByVal dwFlags As Integer) As Boolean
    Try : Return AnimateWindowApi(hWnd, dwTime, dwFlags) : Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException : Return False : End Try
  End Function
#End Region

#Region "Private Variables"
  ' Default the animation to 250 milliseconds,
  ' that is, a quarter of a second.
  Private Const DEFAULT_DURATION As Integer = 250
#End Region

#Region "Public Enumerations"
  ''' <summary>
  ''' These values are AnimateWindow flag bits and are ORed straight into dwFlags, so they must not
  ''' be renumbered. Roll is zero, so a method that was never set means roll.
  ''' </summary>
  Public Enum AnimationMethod
    Roll = &H0
    Centre = &H10
    Slide = &H40000
    Blend = &H80000
  End Enum

  ''' <summary>
  ''' Direction bits can be combined, for example Right Or Down for a diagonal move. They have no
  ''' effect with Centre or Blend.
  ''' </summary>
  <Flags()> _
  Public Enum AnimationDirection
    Right = &H1
    Left = &H2
    Down = &H4
    Up = &H8
  End Enum
#End Region

#Region "Public Properties"
  Private WithEvents _form As Form
  Private _method As AnimationMethod
  Public Property Method() As AnimationMethod
    Get
      Return _method
    End Get
    Set(ByVal value As AnimationMethod)
      _method = Value
    End Set
  End Property
  Private _direction As AnimationDirection
  Public Property Direction() As AnimationDirection
    Get
      Return _direction
    End Get
    Set(ByVal value As AnimationDirection)
      _direction = Value
    End Set
  End Property
  ''' <summary>
  ''' Only the five-argument constructor sets this. Otherwise it stays zero and closing animates
  ''' with no direction bits.
  ''' </summary>
  Private _direction_Out As AnimationDirection
  Private _duration As Integer
  Public Property Duration() As Integer
    Get
      Return _duration
    End Get
    Set(ByVal value As Integer)
      _duration = Value
    End Set
  End Property
#End Region

#Region "Public Shared Methods"
  ''' <summary>
  ''' The form to attach the animator to
  ''' </summary>
  Public ReadOnly Property Form() As Form
    Get
      Return _form
    End Get
  End Property


#End Region

#Region "Constructors"
  ''' <summary>
  ''' Animate a Form with the F:System.Windows.Forms.Form.Show and F:System.Windows.Forms.Form.Closing events
  ''' </summary>
  ''' <param name="form">The form to animate</param>
  Public Sub New(ByVal form As Form)
    _form = form
    ' The value is in milliseconds. The other constructors overwrite it after chaining here.
    _duration = DEFAULT_DURATION
  End Sub

  ''' <summary>
  ''' Animates a Form with the F:System.Windows.Forms.Form.Show and F:System.Windows.Forms.Form.Closing events
  ''' </summary>
  ''' <param name="form">The form to animate</param>
  ''' <param name="method">The type of animation to use</param>
  ''' <param name="duration">The duration of the animation</param>
  Public Sub New(ByVal form As Form, _
          ByVal method As AnimationMethod, _
          ByVal duration As Integer)
    Me.New(form)
    _method = method
    _duration = duration
  End Sub

  ''' <summary>
  ''' Animates a Form with the F:System.Windows.Forms.Form.Show and F:System.Windows.Forms.Form.Closing events
  ''' </summary>
  ''' <param name="form">The form to animate</param>
  ''' <param name="method">The type of animation to use</param>
  ''' <param name="direction">The direction of the animation</param>
  ''' <param name="directionOut">The direction of the closing animation</param>
  ''' <param name="duration">The duration of the animation</param>
  Public Sub New(ByVal form As Form, _
          ByVal method As AnimationMethod, _
          ByVal direction As AnimationDirection, _
          ByVal directionOut As AnimationDirection, _
          ByVal duration As Integer)
    Me.New(form, method, duration)
    _direction = direction
    _direction_Out = directionOut
  End Sub
#End Region

#Region "Event Handlers"
  ''' <summary>
  ''' Animate the form to be shown
  ''' </summary>
  Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles _form.Load
    ' Blend works only on top-level windows, so an MDI child using Blend opens without animation.
    If _form.MdiParent IsNot Nothing AndAlso _method = AnimationMethod.Blend Then Return
    AnimateWindow(_form.Handle, _duration, AW_ACTIVATE Or _method Or _direction)
  End Sub


  ''' <summary>
  ''' Animate the form to be hidden
  ''' </summary>
  Private Sub Form_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _form.VisibleChanged
    ' MDI children skip this animation for every method, while Load and Closing skip only Blend.
    If _form.MdiParent IsNot Nothing Then Return
    Dim visibility As Integer = _method Or _direction
    ' Visible chooses between show and hide, and both use the opening direction.
    visibility = visibility Or (If(_form.Visible, AW_ACTIVATE, AW_HIDE))
    AnimateWindow(_form.Handle, _duration, visibility)
  End Sub

#End Region
  Private Sub Form_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles _form.Closing
    ' If an earlier handler already cancelled the close, the form stays on screen, so no hide
    ' animation runs.
    If e.Cancel Then Return
    If (_form.MdiParent Is Nothing OrElse _method <> AnimationMethod.Blend) Then AnimateWindow(_form.Handle, _duration, AW_HIDE Or _method Or _direction_Out)
  End Sub
End Class
