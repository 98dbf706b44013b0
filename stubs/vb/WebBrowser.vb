' Stand-in for System.Windows.Forms.WebBrowser (Mono has no HTML engine here; its WebBrowser stays blank).
' Compiled into the program, so the forms' "System.Windows.Forms.WebBrowser" binds to this class.
' It shows the text of the navigated page without markup in a read-only text box: a local .htm file
' (UTF-8, or the charset it declares such as gb2312/gbk), an http address as the address itself.
' ShowPrintPreviewDialog previews that text.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Windows.Forms

    Public Class WebBrowser
        Inherits Control

        Private ReadOnly m_View As TextBox
        Private m_Url As Uri
        Private m_Title As String = ""
        Private m_PageText As String = ""
        Private m_PrintRest As String = ""

        Public Sub New()
            m_View = New TextBox()
            m_View.Multiline = True
            m_View.ReadOnly = True
            m_View.WordWrap = True
            m_View.ScrollBars = ScrollBars.Vertical
            m_View.BorderStyle = BorderStyle.None
            m_View.BackColor = Color.White
            m_View.TabStop = False
            Me.Controls.Add(m_View)
        End Sub

        ' The text box covers the whole control: set here, as Mono left a docked one one line high.
        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            m_View.Bounds = Me.ClientRectangle
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            m_View.Bounds = Me.ClientRectangle
        End Sub

        ' Designer properties of the real control; held, nothing depends on them here.
        <DefaultValue(True)> Public Property AllowWebBrowserDrop As Boolean = True
        <DefaultValue(True)> Public Property IsWebBrowserContextMenuEnabled As Boolean = True
        <DefaultValue(True)> Public Property WebBrowserShortcutsEnabled As Boolean = True

        ''' <summary>The address shown; setting it navigates there (an empty address clears the page).</summary>
        <Bindable(True), DefaultValue(GetType(Uri), Nothing)>
        Public Property Url As Uri
            Get
                Return m_Url
            End Get
            Set(ByVal value As Uri)
                If value Is Nothing Then
                    Navigate("")
                ElseIf value.IsAbsoluteUri AndAlso value.IsFile Then
                    Navigate(value.LocalPath)
                Else
                    Navigate(value.OriginalString)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Shows the page at urlString: "" or about:blank clears it; an http, https or ftp address
        ''' is shown as such; anything else is a local file (file: URI or path, backslashes allowed).
        ''' </summary>
        Public Sub Navigate(ByVal urlString As String)
            Dim address As String = If(urlString, "").Trim()
            If address.Length = 0 OrElse address.Equals("about:blank", StringComparison.OrdinalIgnoreCase) Then
                m_Title = ""
                ShowText("", New Uri("about:blank"))
                Return
            End If

            Dim web As Uri = Nothing
            If Uri.TryCreate(address, UriKind.Absolute, web) AndAlso
               (web.Scheme = Uri.UriSchemeHttp OrElse web.Scheme = Uri.UriSchemeHttps OrElse web.Scheme = Uri.UriSchemeFtp) Then
                m_Title = address
                ShowText(address, web)
                Return
            End If

            Dim path As String = address
            If web IsNot Nothing AndAlso web.IsFile AndAlso address.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then
                path = web.LocalPath
            End If
            Dim found As String = Nothing
            If File.Exists(path) Then
                found = path
            ElseIf File.Exists(path.Replace("\"c, "/"c)) Then
                found = path.Replace("\"c, "/"c)
            End If
            Dim fileUri As Uri = Nothing
            If Not Uri.TryCreate(FullPath(If(found, path.Replace("\"c, "/"c))), UriKind.Absolute, fileUri) Then
                fileUri = New Uri("about:blank")
            End If
            If found Is Nothing Then
                m_Title = ""
                ShowText("找不到网页：" & address, fileUri)
                Return
            End If

            Dim bytes As Byte()
            Try
                bytes = File.ReadAllBytes(found)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                m_Title = ""
                ShowText("无法打开网页：" & address & vbLf & ex.Message, fileUri)
                Return
            End Try
            Dim source As String = DecodeBytes(bytes)
            Dim ext As String = IO.Path.GetExtension(found).ToLowerInvariant()
            If ext = ".htm" OrElse ext = ".html" OrElse ext = ".shtml" OrElse ext = ".xhtml" OrElse
               Regex.IsMatch(source, "<\s*(html|body|head|p|br|div|table)\b", RegexOptions.IgnoreCase) Then
                ShowHtml(source, fileUri)
            Else
                m_Title = IO.Path.GetFileName(found)
                ShowText(source, fileUri)
            End If
        End Sub

        ''' <summary>Previews the shown text for printing.</summary>
        Public Sub ShowPrintPreviewDialog()
            If PrinterSettings.InstalledPrinters.Count = 0 Then
                ' Mono's PrintPreviewDialog previews only through an installed printer.
                ShowPagePreview()
                Return
            End If
            Using doc As PrintDocument = CreatePrintDocument()
                Using dlg As New PrintPreviewDialog()
                    dlg.Document = doc
                    dlg.Text = If(m_Title.Length > 0, m_Title, "打印预览")
                    dlg.Width = 800
                    dlg.Height = 600
                    dlg.ShowDialog(Me.FindForm())
                End Using
            End Using
        End Sub

        ''' <summary>The printed pages as images: A4 at 100 units per inch, margins of one inch.</summary>
        Public Function RenderPages() As List(Of Bitmap)
            Dim pages As New List(Of Bitmap)()
            Dim pageBounds As New Rectangle(0, 0, 827, 1169)
            Dim marginBounds As New Rectangle(100, 100, 627, 969)
            m_PrintRest = m_PageText
            Dim more As Boolean = True
            While more AndAlso pages.Count < 200
                Dim page As New Bitmap(pageBounds.Width, pageBounds.Height)
                Using g As Graphics = Graphics.FromImage(page)
                    g.Clear(Color.White)
                    Dim e As New PrintPageEventArgs(g, marginBounds, pageBounds, Nothing)
                    PrintPage(Me, e)
                    more = e.HasMorePages
                End Using
                pages.Add(page)
            End While
            Return pages
        End Function

        ' A print preview window of its own: the pages one below the other, scrolled.
        Private Sub ShowPagePreview()
            Dim pages As List(Of Bitmap) = RenderPages()
            Using dlg As New Form()
                dlg.Text = If(m_Title.Length > 0, m_Title, "打印预览")
                dlg.Size = New Size(800, 600)
                dlg.StartPosition = FormStartPosition.CenterScreen
                dlg.ShowInTaskbar = False
                Dim area As New Panel()
                area.Dock = DockStyle.Fill
                area.AutoScroll = True
                area.BackColor = Color.Gray
                Dim top As Integer = 10
                For Each page As Bitmap In pages
                    Dim box As New PictureBox()
                    box.SizeMode = PictureBoxSizeMode.Zoom
                    box.Image = page
                    box.Bounds = New Rectangle(10, top, page.Width * 3 \ 4, page.Height * 3 \ 4)
                    area.Controls.Add(box)
                    top += box.Height + 10
                Next
                dlg.Controls.Add(area)
                dlg.ShowDialog(Me.FindForm())
            End Using
            For Each page As Bitmap In pages
                page.Dispose()
            Next
        End Sub

        ''' <summary>A document that prints the shown text page after page (used by ShowPrintPreviewDialog).</summary>
        Public Function CreatePrintDocument() As PrintDocument
            Dim doc As New PrintDocument()
            doc.DocumentName = If(m_Title.Length > 0, m_Title, "Page")
            AddHandler doc.BeginPrint, Sub(s, e) m_PrintRest = m_PageText
            AddHandler doc.PrintPage, AddressOf PrintPage
            Return doc
        End Function

        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim area As RectangleF = e.MarginBounds
            Dim fitted As Integer = 0
            Dim lines As Integer = 0
            Using fmt As New StringFormat(StringFormat.GenericTypographic), font As New Font(m_View.Font.FontFamily, 11.0F)
                fmt.Trimming = StringTrimming.Word
                If m_PrintRest.Length > 0 Then
                    e.Graphics.MeasureString(m_PrintRest, font, area.Size, fmt, fitted, lines)
                    If fitted <= 0 Then fitted = m_PrintRest.Length
                    e.Graphics.DrawString(m_PrintRest.Substring(0, fitted), font, Brushes.Black, area, fmt)
                    m_PrintRest = m_PrintRest.Substring(fitted).TrimStart(ChrW(10))
                End If
            End Using
            e.HasMorePages = m_PrintRest.Length > 0
        End Sub

        Private Shared Function FullPath(ByVal p As String) As String
            Try
                Return IO.Path.GetFullPath(p)
            Catch ex As Exception
                Return p
            End Try
        End Function

        Private Sub ShowHtml(ByVal html As String, ByVal address As Uri)
            Dim t As Match = Regex.Match(html, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            m_Title = If(t.Success, Net.WebUtility.HtmlDecode(t.Groups(1).Value).Trim(), "")
            ShowText(HtmlToText(html), address)
        End Sub

        Private Sub ShowText(ByVal text As String, ByVal address As Uri)
            m_Url = address
            m_PageText = text
            m_View.Lines = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10))
            m_View.SelectionStart = 0
            m_View.SelectionLength = 0
        End Sub

        ''' <summary>
        ''' Reads bytes as the page declares: a byte-order mark, else a charset in the markup
        ''' (gb2312/gbk/gb18030 -> code page 936), else UTF-8 when the bytes are valid UTF-8, else 936.
        ''' </summary>
        Public Shared Function DecodeBytes(ByVal bytes As Byte()) As String
            If bytes.Length >= 3 AndAlso bytes(0) = &HEF AndAlso bytes(1) = &HBB AndAlso bytes(2) = &HBF Then
                Return Encoding.UTF8.GetString(bytes, 3, bytes.Length - 3)
            End If
            If bytes.Length >= 2 AndAlso bytes(0) = &HFF AndAlso bytes(1) = &HFE Then
                Return Encoding.Unicode.GetString(bytes, 2, bytes.Length - 2)
            End If
            If bytes.Length >= 2 AndAlso bytes(0) = &HFE AndAlso bytes(1) = &HFF Then
                Return Encoding.BigEndianUnicode.GetString(bytes, 2, bytes.Length - 2)
            End If
            Dim head As String = Encoding.ASCII.GetString(bytes, 0, Math.Min(bytes.Length, 4096))
            Dim m As Match = Regex.Match(head, "charset\s*=\s*[""']?\s*([A-Za-z0-9_\-]+)", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim name As String = m.Groups(1).Value.ToLowerInvariant()
                If name = "gb2312" OrElse name = "gbk" OrElse name = "x-gbk" OrElse name = "gb18030" OrElse name = "cp936" Then
                    Return Encoding.GetEncoding(936).GetString(bytes)
                End If
                Try
                    Return Encoding.GetEncoding(name).GetString(bytes)
                Catch ex As ArgumentException
                End Try
            End If
            Try
                Return New UTF8Encoding(False, True).GetString(bytes)
            Catch ex As DecoderFallbackException
                Return Encoding.GetEncoding(936).GetString(bytes)
            End Try
        End Function

        ''' <summary>
        ''' The text of an html page: head, scripts, styles and comments dropped, white space collapsed,
        ''' a line break for each br and block element, an empty line between paragraphs, headings and
        ''' tables, table cells separated by tabs, tags removed, entities decoded.
        ''' </summary>
        Public Shared Function HtmlToText(ByVal html As String) As String
            Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
            Const Para As Char = ChrW(1)  ' marks a paragraph break (at most one empty line)
            Const Break As Char = ChrW(2) ' marks a br (each one counts)
            Dim s As String = html.Replace(Para, " "c).Replace(Break, " "c)
            s = Regex.Replace(s, "<!--.*?-->", "", Opts)
            s = Regex.Replace(s, "<(script|style|head|title)\b[^>]*>.*?</\1\s*>", "", Opts)
            s = Regex.Replace(s, "<!DOCTYPE[^>]*>|<\?xml[^>]*>", "", Opts)
            s = Regex.Replace(s, "[ \t\r\n\f]+", " ")
            s = Regex.Replace(s, "<br\b[^>]*>", Break & vbLf, Opts)
            s = Regex.Replace(s, "</?(p|h[1-6]|table|ul|ol|dl|blockquote|pre|hr|form|fieldset)\b[^>]*>", vbLf & Para & vbLf, Opts)
            s = Regex.Replace(s, "</?(div|tr|li|dt|dd|center|address|caption|section|article|header|footer|nav|tbody|thead)\b[^>]*>", vbLf, Opts)
            s = Regex.Replace(s, "</(td|th)\s*>", vbTab, Opts)
            s = Regex.Replace(s, "<[^>]*>", "")
            s = Net.WebUtility.HtmlDecode(s).Replace(ChrW(&HA0), " "c)
            Dim result As New StringBuilder()
            Dim blank As Boolean = True ' nothing written yet, or the last line written is empty
            For Each line As String In s.Split(ChrW(10))
                Dim t As String = line.Replace(Para, "").Replace(Break, "").Trim(" "c, ChrW(9))
                If t.Length > 0 Then
                    result.Append(t).Append(vbLf)
                    blank = False
                ElseIf result.Length > 0 AndAlso (line.IndexOf(Break) >= 0 OrElse (line.IndexOf(Para) >= 0 AndAlso Not blank)) Then
                    result.Append(vbLf)
                    blank = True
                End If
            Next
            Return result.ToString().TrimEnd(ChrW(10))
        End Function

    End Class

End Namespace
