' Stand-in for DataDynamics ActiveReports 3 (ActiveReports for .NET 3.0): the namespace
' DataDynamics.ActiveReports.Document: Document (Pages, Printer, Print), Page with its draw items,
' PageOrientation. Called members only. A page is a plain list of draw items (text, line, box,
' picture) in inches; the same drawing serves the Viewer and the printer.
Imports System
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Printing

Namespace Global.DataDynamics.ActiveReports.Document

    Public Enum PageOrientation
        [Default] = 0
        Portrait = 1
        Landscape = 2
    End Enum

    ''' <summary>ページ上の描画項目（種類: Text / Line / Rect / Image）</summary>
    Public Class DrawItem
        Public Property Kind As String
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Text As String
        Public Property Font As Font
        Public Property Color As Color
        Public Property FillColor As Color
        Public Property LineWeight As Single
        Public Property Alignment As DataDynamics.ActiveReports.TextAlignment
        Public Property VerticalAlign As String
        Public Property MultiLine As Boolean
        Public Property Image As Image
        Public Property SizeMode As DataDynamics.ActiveReports.SizeModes
        Public Property Shape As DataDynamics.ActiveReports.ShapeType
        Public Property IsPageInfo As Boolean
    End Class

    Public Class Page
        Public Sub New(ByVal width As Single, ByVal height As Single)
            Me.Width = width : Me.Height = height
        End Sub
        Public Property Width As Single
        Public Property Height As Single
        Public ReadOnly Property Items As New List(Of DrawItem)

        ''' <summary>ページ上の文字を上から順に改行区切りで返す</summary>
        Public ReadOnly Property Text As String
            Get
                Dim ts As New List(Of DrawItem)
                For Each it As DrawItem In Items
                    If it.Kind = "Text" Then ts.Add(it)
                Next
                ts.Sort(Function(a, b) If(Math.Abs(a.Y - b.Y) > 0.01, a.Y.CompareTo(b.Y), a.X.CompareTo(b.X)))
                Dim sb As New System.Text.StringBuilder
                For Each it As DrawItem In ts
                    sb.AppendLine(it.Text)
                Next
                Return sb.ToString()
            End Get
        End Property

        Friend Function AddText(ByVal t As String, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal f As Font, ByVal c As Color, ByVal align As DataDynamics.ActiveReports.TextAlignment, ByVal valign As String, ByVal multi As Boolean) As DrawItem
            Dim it As New DrawItem With {.Kind = "Text", .Text = t, .X = x, .Y = y, .Width = w, .Height = h, .Font = f, .Color = c, .Alignment = align, .VerticalAlign = valign, .MultiLine = multi}
            Items.Add(it)
            Return it
        End Function

        Friend Sub AddLine(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal c As Color, ByVal weight As Single)
            Items.Add(New DrawItem With {.Kind = "Line", .X = x1, .Y = y1, .Width = x2 - x1, .Height = y2 - y1, .Color = c, .LineWeight = weight})
        End Sub

        Friend Sub AddRect(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal lineColor As Color, ByVal weight As Single, ByVal fill As Color, ByVal shape As DataDynamics.ActiveReports.ShapeType)
            Items.Add(New DrawItem With {.Kind = "Rect", .X = x, .Y = y, .Width = w, .Height = h, .Color = lineColor, .LineWeight = weight, .FillColor = fill, .Shape = shape})
        End Sub

        Friend Sub AddImage(ByVal img As Image, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal mode As DataDynamics.ActiveReports.SizeModes)
            Items.Add(New DrawItem With {.Kind = "Image", .Image = img, .X = x, .Y = y, .Width = w, .Height = h, .SizeMode = mode})
        End Sub

        ''' <summary>ページを描く（unitsPerInch: 画面 96、印刷 100）</summary>
        Public Sub Draw(ByVal g As Graphics, ByVal unitsPerInch As Single, ByVal offsetX As Single, ByVal offsetY As Single)
            Dim u As Single = unitsPerInch
            For Each it As DrawItem In Items
                Dim x As Single = offsetX + it.X * u, y As Single = offsetY + it.Y * u
                Dim w As Single = it.Width * u, h As Single = it.Height * u
                Select Case it.Kind
                    Case "Line"
                        Using p As New Pen(it.Color, Math.Max(1.0!, it.LineWeight * u / 96.0!))
                            g.DrawLine(p, x, y, x + w, y + h)
                        End Using
                    Case "Rect"
                        If it.FillColor.A <> 0 Then
                            Using b As New SolidBrush(it.FillColor)
                                If it.Shape = DataDynamics.ActiveReports.ShapeType.Ellipse Then g.FillEllipse(b, x, y, w, h) Else g.FillRectangle(b, x, y, w, h)
                            End Using
                        End If
                        If it.Color.A <> 0 AndAlso it.LineWeight > 0 Then
                            Using p As New Pen(it.Color, Math.Max(1.0!, it.LineWeight * u / 96.0!))
                                If it.Shape = DataDynamics.ActiveReports.ShapeType.Ellipse Then g.DrawEllipse(p, x, y, w, h) Else g.DrawRectangle(p, x, y, w, h)
                            End Using
                        End If
                    Case "Image"
                        If it.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom AndAlso it.Image.Width > 0 AndAlso it.Image.Height > 0 Then
                            Dim r As Single = Math.Min(w / it.Image.Width, h / it.Image.Height)
                            g.DrawImage(it.Image, x, y, it.Image.Width * r, it.Image.Height * r)
                        Else
                            g.DrawImage(it.Image, x, y, w, h)
                        End If
                    Case "Text"
                        Using sf As New StringFormat, b As New SolidBrush(it.Color)
                            sf.Alignment = If(it.Alignment = DataDynamics.ActiveReports.TextAlignment.Right, StringAlignment.Far, If(it.Alignment = DataDynamics.ActiveReports.TextAlignment.Center, StringAlignment.Center, StringAlignment.Near))
                            Select Case If(it.VerticalAlign, "").ToLower()
                                Case "middle" : sf.LineAlignment = StringAlignment.Center
                                Case "bottom" : sf.LineAlignment = StringAlignment.Far
                            End Select
                            If Not it.MultiLine Then sf.FormatFlags = StringFormatFlags.NoWrap
                            Dim f As Font = it.Font
                            ' Mono は文字のポイントを 96/インチの画素で描くので、画面（Pixel）もプリンタ（Point）も単位に合わせて直す
                            If u <> 100.0! AndAlso g.PageUnit <> GraphicsUnit.Display Then f = New Font(it.Font.FontFamily, it.Font.SizeInPoints * u / 96.0!, it.Font.Style, GraphicsUnit.Point)
                            g.DrawString(it.Text, f, b, New RectangleF(x, y, w, h), sf)
                            If f IsNot it.Font Then f.Dispose()
                        End Using
                End Select
            Next
        End Sub
    End Class

    Public Class PagesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Page)
    End Class

    ''' <summary>印刷先（PrintDocument として扱われる）</summary>
    Public Class Printer
        Inherits PrintDocument

        ''' <summary>プリンタの無い機械での印刷：同じ BeginPrint / PrintPage / EndPrint を通し、
        ''' ページを一時フォルダの ActiveReportsPrint に PNG（100 dpi）で書く</summary>
        Friend Sub PrintToFiles(ByVal pages As PagesCollection, ByVal name As String)
            Dim folder As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "ActiveReportsPrint")
            System.IO.Directory.CreateDirectory(folder)
            For Each c As Char In System.IO.Path.GetInvalidFileNameChars()
                name = If(name, "Document").Replace(c, "_"c)
            Next
            Dim pe As New PrintEventArgs
            OnBeginPrint(pe)
            If pe.Cancel Then Return
            Dim n As Integer = 0
            Do
                Dim p As Page = pages(Math.Min(n, pages.Count - 1))
                Using bmp As New Bitmap(CInt(p.Width * 100), CInt(p.Height * 100))
                    bmp.SetResolution(100, 100)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        Dim r As New Rectangle(0, 0, bmp.Width, bmp.Height)
                        Dim e As New PrintPageEventArgs(g, r, r, Nothing)
                        OnPrintPage(e)
                        n += 1
                        bmp.Save(System.IO.Path.Combine(folder, name & "_" & n.ToString("000") & ".png"), System.Drawing.Imaging.ImageFormat.Png)
                        If Not e.HasMorePages OrElse e.Cancel Then Exit Do
                    End Using
                End Using
            Loop
            OnEndPrint(pe)
        End Sub

        Public Property PrinterName As String
            Get
                Return PrinterSettings.PrinterName
            End Get
            Set(ByVal value As String)
                PrinterSettings.PrinterName = value
            End Set
        End Property
    End Class

    Public Class Document
        Implements IDisposable

        Private m_PrintIndex As Integer

        Public Sub New()
            Me.New("ARNet Document")
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
            AddHandler Printer.PrintPage, AddressOf OnPrintPage
            AddHandler Printer.BeginPrint, Sub(s, e) m_PrintIndex = 0
        End Sub

        Public Property Name As String
        Public ReadOnly Property Pages As New PagesCollection
        Public ReadOnly Property Printer As New Printer
        Friend Property PageSize As New SizeF(8.27!, 11.69!)

        ''' <summary>印刷する（プリンタが無い機械ではダイアログを出さずにページを PNG に書く）</summary>
        Public Sub Print(Optional ByVal showPrintDialog As Boolean = True, Optional ByVal showPrintProgressDialog As Boolean = True, Optional ByVal usePrintingThread As Boolean = False)
            If Pages.Count = 0 Then Return
            If Not Printer.PrinterSettings.IsValid Then
                Printer.PrintToFiles(Pages, Name) ' プリンタの無い機械
                Return
            End If
            If showPrintDialog Then
                Using dlg As New System.Windows.Forms.PrintDialog
                    dlg.Document = Printer
                    dlg.UseEXDialog = True
                    If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
                End Using
            End If
            ' 用紙はページの大きさ（プリンタに同じ寸法の用紙があればそれ、無ければ寸法指定）、向きはその縦横
            Dim w As Integer = CInt(Math.Min(Pages(0).Width, Pages(0).Height) * 100), h As Integer = CInt(Math.Max(Pages(0).Width, Pages(0).Height) * 100)
            Printer.DefaultPageSettings.PaperSize = New PaperSize("Custom", w, h)
            For Each ps As PaperSize In Printer.PrinterSettings.PaperSizes
                If Math.Abs(ps.Width - w) <= 2 AndAlso Math.Abs(ps.Height - h) <= 2 Then Printer.DefaultPageSettings.PaperSize = ps : Exit For
            Next
            Printer.DefaultPageSettings.Landscape = Pages(0).Width > Pages(0).Height
            ' showPrintProgressDialog and usePrintingThread are never read, and
            ' StandardPrintController shows no progress window, so in this stub printing always
            ' runs on the calling thread with no progress dialog; ActiveReports honours both
            ' arguments.
            Printer.PrintController = New StandardPrintController
            Printer.Print()
        End Sub

        Private Sub OnPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            If m_PrintIndex >= Pages.Count Then e.HasMorePages = False : Return
            e.Graphics.PageUnit = GraphicsUnit.Display
            If e.PageSettings Is Nothing Then
                Pages(m_PrintIndex).Draw(e.Graphics, 100.0!, 0, 0)
            Else
                ' プリンタ（Mono の libgdiplus）は Display 単位だと枠付きの文字を落とすので、ポイント単位（72/インチ）で描く
                e.Graphics.PageUnit = GraphicsUnit.Point
                Pages(m_PrintIndex).Draw(e.Graphics, 72.0!, -e.PageSettings.HardMarginX * 0.72!, -e.PageSettings.HardMarginY * 0.72!)
            End If
            m_PrintIndex += 1
            e.HasMorePages = m_PrintIndex < Pages.Count
        End Sub

        ''' <summary>{PageNumber} / {PageCount} を埋める</summary>
        Friend Sub ResolvePageNumbers()
            For i As Integer = 0 To Pages.Count - 1
                For Each it As DrawItem In Pages(i).Items
                    If it.IsPageInfo Then it.Text = it.Text.Replace("{PageNumber}", CStr(i + 1)).Replace("{PageCount}", CStr(Pages.Count))
                Next
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Printer.Dispose()
        End Sub
    End Class

End Namespace
