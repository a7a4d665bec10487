' Stand-in for the BSCGV UI library's tab control: each page hosts a form. With
' CloseButtonVisible, the shown tab carries a close button (×) that closes that page's form; the
' page is removed and disposed once the form has really closed, so a form that cancels its
' closing stays.
Imports System.Drawing.Drawing2D

Namespace BSCGV.BSTabPage
    Public Class TabPage
        Inherits System.Windows.Forms.TabPage

        Public ReadOnly Property Form As Form

        Public Sub New(ByVal form As Form)
            Me.Form = form
            Text = form.Text
            form.TopLevel = False
            form.FormBorderStyle = FormBorderStyle.None
            form.Dock = DockStyle.Fill
            Controls.Add(form)
        End Sub
    End Class

    Public Class TabPageCollection
        Private ReadOnly owner As TabControl

        Friend Sub New(ByVal owner As TabControl)
            Me.owner = owner
        End Sub

        ''' <summary>Hosts the form in a new page, shows that page and returns it.</summary>
        Public Function Add(ByVal form As Form) As TabPage
            Dim page As New TabPage(form)
            AddHandler form.FormClosed, Sub()
                                            owner.BaseTabPages.Remove(page)
                                            page.Dispose()
                                        End Sub
            owner.BaseTabPages.Add(page)
            form.Show()
            SetToTabPackShow(page)
            Return page
        End Function

        Public Sub SetToTabPackShow(ByVal page As TabPage)
            owner.SelectedTab = page
        End Sub
    End Class

    Public Class TabControl
        Inherits System.Windows.Forms.TabControl

        Private Const CloseBoxWidth As Integer = 16
        Private closeVisible As Boolean

        ''' <summary>
        ''' TabPages is declared Shadows, so through this type Add takes a form and wraps it in a
        ''' page. Code that holds the control as a plain WinForms TabControl still reaches the base
        ''' collection of TabPage objects, which BaseTabPages also exposes.
        ''' </summary>
        Public Shadows ReadOnly Property TabPages As BSTabPage.TabPageCollection

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            TabPages = New BSTabPage.TabPageCollection(Me)
        End Sub

        Friend ReadOnly Property BaseTabPages As System.Windows.Forms.TabControl.TabPageCollection
            Get
                Return MyBase.TabPages
            End Get
        End Property

        Public Property CloseButtonVisible As Boolean
            Get
                Return closeVisible
            End Get
            Set(ByVal value As Boolean)
                closeVisible = value
                DrawMode = If(value, TabDrawMode.OwnerDrawFixed, TabDrawMode.Normal)
                Padding = New Point(If(value, CloseBoxWidth, 6), 3)
            End Set
        End Property

        Public Property BackHighColor As Color
        Public Property BackLowColor As Color
        Public Property BorderColor As Color
        Public Property BorderColorDisabled As Color
        Public Property KeyCloseEnabled As Boolean
        Public Property KeyTabEnabled As Boolean
        Public Property MenuRenderer As ToolStripRenderer
        Public Property SmoothingMode As SmoothingMode
        Public Property TabBackHighColor As Color
        Public Property TabBackHighColorDisabled As Color
        Public Property TabBackLowColor As Color
        Public Property TabBackLowColorDisabled As Color
        Public Property TabBorderEnhanced As Boolean
        Public Property TabCloseButtonImage As Image
        Public Property TabCloseButtonImageDisabled As Image
        Public Property TabCloseButtonImageHot As Image
        Public Property TabCloseButtonSize As Size
        Public Property TabCloseButtonVisible As Boolean
        Public Property TabGlassGradient As Boolean
        Public Property TabHeight As Integer
        Public Property TabIconSize As Size
        Public Property TabLeftOffset As Integer
        Public Property TabMinimumWidth As Integer
        Public Property TabOffset As Integer
        Public Property TabPadLeft As Integer
        Public Property TabTop As Integer
        Public Property TopSeparator As Boolean

        ''' <summary>The close button's area on the tab at index, or an empty one when that tab is not shown.</summary>
        Public Function CloseButtonBounds(ByVal index As Integer) As Rectangle
            If Not closeVisible OrElse index <> SelectedIndex Then Return Rectangle.Empty
            Dim tab As Rectangle = GetTabRect(index)
            Return New Rectangle(tab.Right - CloseBoxWidth - 2, tab.Top, CloseBoxWidth, tab.Height)
        End Function

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            Dim tab As Rectangle = GetTabRect(e.Index)
            TextRenderer.DrawText(e.Graphics, MyBase.TabPages(e.Index).Text, Font, tab, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            Dim box As Rectangle = CloseButtonBounds(e.Index)
            If Not box.IsEmpty Then
                TextRenderer.DrawText(e.Graphics, "×", Font, box, Color.DimGray, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
            End If
            MyBase.OnDrawItem(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If CloseButtonBounds(SelectedIndex).Contains(e.Location) Then
                CloseShownPage()
            End If
        End Sub

        ''' <summary>Closes the form on the shown page, as the close button does.</summary>
        Public Sub CloseShownPage()
            Dim page As TabPage = TryCast(SelectedTab, TabPage)
            If page IsNot Nothing Then page.Form.Close()
        End Sub
    End Class
End Namespace
