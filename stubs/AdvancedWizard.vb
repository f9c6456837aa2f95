' Stand-in for the outside library ScbSoftware.Windows.Forms (the AdvancedWizard control), which no
' registry serves: the members that frmMain sets and calls, and nothing more. See README.md.
Namespace ScbSoftware.Windows.Forms

    Public Enum ButtonLayoutKind
        Vista
    End Enum

    Public Class WizardEventArgs
        Inherits EventArgs

        Public Property CurrentTabIndex As Integer
        Public Property AllowPageChange As Boolean = True
    End Class

    Public Class PageChangedEventArgs
        Inherits EventArgs
    End Class

    ' Shows one page of WizardPages at a time above a bar with the Back, Next and Cancel buttons.
    Public Class AdvancedWizard
        Inherits UserControl

        Private Const BarHeight As Integer = 40

        Private WithEvents btnBack As New Button()
        Private WithEvents btnNext As New Button()
        Private WithEvents btnCancel As New Button()
        Private _current As Integer

        Public Event [Next] As EventHandler(Of WizardEventArgs)
        Public Event PageChanged As EventHandler(Of PageChangedEventArgs)
        Public Event Cancel As EventHandler
        Public Event Finish As EventHandler

        Public ReadOnly Property WizardPages As New List(Of WizardPage)

        ' Take the designer's values; with them no Finish or Help button shows.
        Public Property FinishButton As Boolean
        Public Property FinishButtonText As String
        Public Property FinishButtonEnabled As Boolean
        Public Property HelpButton As Boolean
        Public Property HelpButtonText As String
        Public Property CurrentPageIsFinishPage As Boolean
        Public Property ButtonLayout As ButtonLayoutKind
        Public Property ProcessKeys As Boolean

        Public Sub New()
            ' The pages dock into the space above the button bar.
            Padding = New Padding(0, 0, 0, BarHeight)
            Controls.AddRange(New Control() {btnBack, btnNext, btnCancel})
        End Sub

        Public Property BackButtonText As String
            Get
                Return btnBack.Text
            End Get
            Set(ByVal value As String)
                btnBack.Text = value
            End Set
        End Property

        Public Property NextButtonText As String
            Get
                Return btnNext.Text
            End Get
            Set(ByVal value As String)
                btnNext.Text = value
            End Set
        End Property

        Public Property CancelButtonText As String
            Get
                Return btnCancel.Text
            End Get
            Set(ByVal value As String)
                btnCancel.Text = value
            End Set
        End Property

        Public Property BackButtonEnabled As Boolean
            Get
                Return btnBack.Enabled
            End Get
            Set(ByVal value As Boolean)
                btnBack.Enabled = value
            End Set
        End Property

        Public Property NextButtonEnabled As Boolean
            Get
                Return btnNext.Enabled
            End Get
            Set(ByVal value As Boolean)
                btnNext.Enabled = value
            End Set
        End Property

        Public Property FlatStyle As FlatStyle
            Get
                Return btnNext.FlatStyle
            End Get
            Set(ByVal value As FlatStyle)
                btnBack.FlatStyle = value
                btnNext.FlatStyle = value
                btnCancel.FlatStyle = value
            End Set
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ShowPage(_current)
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim top As Integer = Height - BarHeight + 8
            btnCancel.SetBounds(Width - 85, top, 75, 25)
            btnNext.SetBounds(Width - 170, top, 75, 25)
            btnBack.SetBounds(Width - 250, top, 75, 25)
        End Sub

        Private Sub ShowPage(ByVal index As Integer)
            _current = index
            For i As Integer = 0 To WizardPages.Count - 1
                WizardPages(i).Visible = (i = index)
            Next
        End Sub

        Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
            If _current = WizardPages.Count - 1 Then
                RaiseEvent Finish(Me, EventArgs.Empty)
                Return
            End If
            Dim args As New WizardEventArgs With {.CurrentTabIndex = _current}
            RaiseEvent [Next](Me, args)
            If args.AllowPageChange Then
                WizardPages(_current + 1).PreviousPage = _current
                ShowPage(_current + 1)
                RaiseEvent PageChanged(Me, New PageChangedEventArgs())
            End If
        End Sub

        Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.Click
            If _current > 0 Then
                ShowPage(WizardPages(_current).PreviousPage)
                RaiseEvent PageChanged(Me, New PageChangedEventArgs())
            End If
        End Sub

        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
            RaiseEvent Cancel(Me, EventArgs.Empty)
        End Sub
    End Class

    ' A page of the wizard; when Header is True, a band across its top shows its title.
    Public Class WizardPage
        Inherits Panel

        Private Const HeaderHeight As Integer = 64

        Private WithEvents band As New Panel()

        Public Property Header As Boolean
        Public Property HeaderBackgroundColor As Color
        Public Property HeaderFont As Font
        Public Property HeaderImage As Image
        Public Property HeaderImageVisible As Boolean
        Public Property HeaderTitle As String
        Public Property SubTitle As String
        Public Property SubTitleFont As Font
        Public Property PreviousPage As Integer

        Public Sub New()
            Controls.Add(band)
        End Sub

        ' The band stands in front of the page's docked content.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            band.SetBounds(0, 0, Width, HeaderHeight)
            band.Visible = Header
            band.BringToFront()
        End Sub

        Private Sub band_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles band.Paint
            e.Graphics.Clear(HeaderBackgroundColor)
            If HeaderImageVisible AndAlso HeaderImage IsNot Nothing Then
                e.Graphics.DrawImage(HeaderImage, Width - HeaderImage.Width - 8, (HeaderHeight - HeaderImage.Height) \ 2)
            End If
            Using brush As New SolidBrush(ForeColor)
                e.Graphics.DrawString(HeaderTitle, HeaderFont, brush, 12, 12)
                e.Graphics.DrawString(SubTitle, SubTitleFont, brush, 24, 16 + HeaderFont.Height)
            End Using
        End Sub
    End Class

End Namespace
