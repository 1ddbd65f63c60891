' Stand-in for DataDynamics ActiveReports 3 (ActiveReports for .NET 3.0): the viewer control
' DataDynamics.ActiveReports.Viewer.Viewer. Called members only. It paints the pages of its
' Document one at a time in a scrolling panel, with a toolbar (print, previous / next page, zoom).
Imports System
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.DataDynamics.ActiveReports.Viewer

    ''' <summary>
    ''' ReportViewer's Zoom and CurrentPage setters call back into Viewer.RefreshPages, which clamps
    ''' the page index, sizes the white sheet to the page's width and height times 96 times the
    ''' zoom, and centres it in the panel. The sheet's Paint handler then draws that page at the
    ''' same scale. A zoom of -1 fits the width, and -2 fits the whole page, measured against the
    ''' panel less a 40-pixel margin. A 300 ms timer redraws whenever the page count differs from
    ''' the last count shown, so pages added after Document is set still appear.
    ''' </summary>
    Public Enum ViewType
        Normal = 0
        [Single] = 0
        TwoUp = 1
        Multipage = 2
    End Enum

    ''' <summary>ツールバーのボタン</summary>
    Public Class Tool
        Friend Button As ToolStripItem
        Friend Sub New(ByVal b As ToolStripItem)
            Button = b
        End Sub
        Public Property ToolTip As String
            Get
                Return Button.ToolTipText
            End Get
            Set(ByVal value As String)
                Button.ToolTipText = value
            End Set
        End Property
        Public Property Caption As String
            Get
                Return Button.Text
            End Get
            Set(ByVal value As String)
                Button.Text = value
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return Button.Enabled
            End Get
            Set(ByVal value As Boolean)
                Button.Enabled = value
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return Button.Visible
            End Get
            Set(ByVal value As Boolean)
                Button.Visible = value
            End Set
        End Property
    End Class

    Public Class ToolsCollection
        Inherits System.Collections.ObjectModel.Collection(Of Tool)
    End Class

    Public Class Toolbar
        Friend Strip As New ToolStrip
        Public ReadOnly Property Tools As New ToolsCollection
        Public Property Enabled As Boolean
            Get
                Return Strip.Enabled
            End Get
            Set(ByVal value As Boolean)
                Strip.Enabled = value
            End Set
        End Property
        Public Property Font As Font
            Get
                Return Strip.Font
            End Get
            Set(ByVal value As Font)
                Strip.Font = value
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return Strip.Visible
            End Get
            Set(ByVal value As Boolean)
                Strip.Visible = value
            End Set
        End Property
    End Class

    Public Class TableOfContents
        Public Property Text As String = ""
        Public Property Width As Integer = 200
        ''' <summary>
        ''' Visible is only stored in this stub, and no contents pane is ever shown, unlike
        ''' ActiveReports, whose viewer opens its table of contents pane.
        ''' </summary>
        Public Property Visible As Boolean
    End Class

    ''' <summary>ページ表示部分の設定</summary>
    Public Class ReportViewer
        Private ReadOnly m_Owner As Viewer
        Private m_Zoom As Single = 1
        Private m_Page As Integer
        Friend Sub New(ByVal owner As Viewer)
            m_Owner = owner
        End Sub
        Public Property MultiplePageCols As Integer = 3
        Public Property MultiplePageRows As Integer = 2
        ''' <summary>
        ''' This stub only stores ViewType, MultiplePageCols and MultiplePageRows and always paints
        ''' a single page, unlike ActiveReports, whose viewer lays out two pages for TwoUp and a
        ''' grid of pages for Multipage.
        ''' </summary>
        Public Property ViewType As ViewType
        ''' <summary>倍率（-1: 幅に合わせる、-2: ページ全体）</summary>
        Public Property Zoom As Single
            Get
                Return m_Zoom
            End Get
            Set(ByVal value As Single)
                m_Zoom = value
                m_Owner.RefreshPages()
            End Set
        End Property
        Public Property CurrentPage As Integer
            Get
                Return m_Page
            End Get
            Set(ByVal value As Integer)
                m_Page = value
                m_Owner.RefreshPages()
            End Set
        End Property
    End Class

    Public Class Viewer
        Inherits UserControl

        Private m_Document As DataDynamics.ActiveReports.Document.Document
        Private ReadOnly m_Panel As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = SystemColors.AppWorkspace}
        Private ReadOnly m_Sheet As New PageSheet With {.BackColor = Color.White}
        Private ReadOnly m_PageLabel As New ToolStripLabel
        Private m_ShownCount As Integer = -1
        Private WithEvents m_Timer As New Timer With {.Interval = 300}

        Public ReadOnly Property Toolbar As New Toolbar
        Public ReadOnly Property TableOfContents As New TableOfContents
        Public ReadOnly Property ReportViewer As ReportViewer
        Public Property TabTitleLength As Integer

        Public Sub New()
            ReportViewer = New ReportViewer(Me)
            m_Panel.Controls.Add(m_Sheet)
            AddHandler m_Sheet.Paint, AddressOf OnSheetPaint
            Dim s As ToolStrip = Toolbar.Strip
            s.Dock = DockStyle.Top
            AddTool("目次", Nothing).Enabled = False
            AddTool("-", Nothing)
            AddTool("印刷", Sub() If m_Document IsNot Nothing Then m_Document.Print(True, True))
            AddTool("-", Nothing)
            AddTool("前", Sub() GoPage(ReportViewer.CurrentPage - 1))
            AddTool("次", Sub() GoPage(ReportViewer.CurrentPage + 1))
            s.Items.Add(m_PageLabel)
            AddTool("-", Nothing)
            AddTool("縮小", Sub() ReportViewer.Zoom = Math.Max(0.25!, CurrentZoom() / 1.25!))
            AddTool("拡大", Sub() ReportViewer.Zoom = Math.Min(4.0!, CurrentZoom() * 1.25!))
            AddTool("全体", Sub() ReportViewer.Zoom = -2)
            Controls.Add(m_Panel)
            Controls.Add(s)
            AddHandler m_Panel.Resize, Sub() RefreshPages()
            m_Timer.Start()
        End Sub

        Private Function AddTool(ByVal caption As String, ByVal act As Action) As Tool
            Dim it As ToolStripItem
            If caption = "-" Then
                it = New ToolStripSeparator
            Else
                it = New ToolStripButton(caption)
                If act IsNot Nothing Then AddHandler it.Click, Sub() act()
            End If
            Toolbar.Strip.Items.Add(it)
            Dim t As New Tool(it)
            Toolbar.Tools.Add(t)
            Return t
        End Function

        Public Property Document As DataDynamics.ActiveReports.Document.Document
            Get
                Return m_Document
            End Get
            Set(ByVal value As DataDynamics.ActiveReports.Document.Document)
                m_Document = value
                m_ShownCount = -1
                ReportViewer.CurrentPage = 0
            End Set
        End Property

        Private Sub GoPage(ByVal n As Integer)
            If m_Document Is Nothing OrElse m_Document.Pages.Count = 0 Then Return
            ReportViewer.CurrentPage = Math.Max(0, Math.Min(m_Document.Pages.Count - 1, n))
        End Sub

        ''' <summary>ページが増えたら描き直す（帳票は Document を渡した後に Run される）</summary>
        Private Sub m_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Timer.Tick
            Dim n As Integer = If(m_Document Is Nothing, 0, m_Document.Pages.Count)
            If n <> m_ShownCount Then RefreshPages()
        End Sub

        Private Function CurrentPageObject() As DataDynamics.ActiveReports.Document.Page
            If m_Document Is Nothing OrElse m_Document.Pages.Count = 0 Then Return Nothing
            Return m_Document.Pages(Math.Max(0, Math.Min(m_Document.Pages.Count - 1, ReportViewer.CurrentPage)))
        End Function

        Private Function CurrentZoom() As Single
            Dim p = CurrentPageObject()
            Dim z As Single = ReportViewer.Zoom
            If p Is Nothing OrElse z > 0 Then Return If(z > 0, z, 1.0!)
            Dim avW As Single = Math.Max(50, m_Panel.ClientSize.Width - 40), avH As Single = Math.Max(50, m_Panel.ClientSize.Height - 40)
            Dim zw As Single = avW / (p.Width * 96.0!)
            If z = -1 Then Return zw
            Return Math.Min(zw, avH / (p.Height * 96.0!))
        End Function

        Friend Sub RefreshPages()
            If m_Sheet Is Nothing Then Return
            Dim p = CurrentPageObject()
            m_ShownCount = If(m_Document Is Nothing, 0, m_Document.Pages.Count)
            m_PageLabel.Text = If(p Is Nothing, "0 / 0", CStr(Math.Min(ReportViewer.CurrentPage, m_ShownCount - 1) + 1) & " / " & CStr(m_ShownCount))
            If p Is Nothing Then
                m_Sheet.Visible = False
                Return
            End If
            Dim z As Single = CurrentZoom()
            m_Sheet.Size = New Size(CInt(p.Width * 96 * z), CInt(p.Height * 96 * z))
            m_Sheet.Location = New Point(Math.Max(10, (m_Panel.ClientSize.Width - m_Sheet.Width) \ 2) + m_Panel.AutoScrollPosition.X, 10 + m_Panel.AutoScrollPosition.Y)
            m_Sheet.Visible = True
            m_Sheet.Invalidate()
        End Sub

        Private Sub OnSheetPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
            Dim p = CurrentPageObject()
            If p Is Nothing Then Return
            e.Graphics.PageUnit = GraphicsUnit.Pixel
            p.Draw(e.Graphics, 96.0! * CurrentZoom(), 0, 0)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_Timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private Class PageSheet
            Inherits Panel
            Public Sub New()
                DoubleBuffered = True
            End Sub
        End Class
    End Class

End Namespace
