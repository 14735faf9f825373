' Provides a container panel with a colored title strip and a matching border. The title label is
' built lazily by UpdateAll the first time Text, TitleForeColor or HeadColor is set, then docked
' at the top and added to the panel's controls. Those properties keep the stored colors and the
' label in step, and OnPaint draws the border in HeadColor.
Namespace MyShop
<System.ComponentModel.Designer("System.Windows.Forms.Design.ParentControlDesigner,System.Design", GetType(System.ComponentModel.Design.IDesigner))> _
Public Class ShopPanel


    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private _HeadColor As Color = Color.Gray
    Private _ForeColor As Color = Color.White
    Private _Title As Label

    Public Overrides Property Text() As String
        Get
            ' Before any setter has run there is no label, so reading Text gives an empty string
            ' rather than failing.
            If _Title Is Nothing Then
                Return ""
            End If
            Return _Title.Text
        End Get
        Set(ByVal value As String)
            If _Title Is Nothing Then
                UpdateAll()
            End If
            _Title.Text = value
        End Set
    End Property


    Public Property TitleForeColor() As Color
        Get
            Return _ForeColor
        End Get
        Set(ByVal value As Color)
            ' Each setter creates the label first, so the assignment below never meets Nothing.
            If _Title Is Nothing Then
                UpdateAll()
            End If
            _ForeColor = value
            _Title.ForeColor = _ForeColor
        End Set
    End Property

    Public Property HeadColor() As Color
        Get
            Return _HeadColor
        End Get
        Set(ByVal value As Color)
            If _Title Is Nothing Then
                UpdateAll()
            End If
            _HeadColor = value
            _Title.BackColor = _HeadColor
        End Set
    End Property


    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim myRectangle As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        ControlPaint.DrawBorder(g, myRectangle, _HeadColor, ButtonBorderStyle.Solid)
    End Sub

    Private Sub UpdateAll()
        If _Title Is Nothing Then
            _Title = New Label
            _Title.AutoSize = False
            _Title.Dock = DockStyle.Top
            _Title.Height = 25
            _Title.BackColor = _HeadColor
            _Title.TextAlign = ContentAlignment.MiddleLeft
            ' Uses the panel's own font family at 10 points, taken when the label is first built.
            _Title.Font = New Font(Font.FontFamily, 10.0!, FontStyle.Bold)
            _Title.ForeColor = _ForeColor
            MyBase.Controls.Add(_Title)
        End If
    End Sub


End Class
End Namespace
