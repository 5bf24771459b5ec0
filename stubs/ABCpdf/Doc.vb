' Stand-in for WebSupergoo ABCpdf 7 (a commercial PDF library that can't be had here).
' Only the members the program calls are here. Drawing calls write PDF content operators into the
' current page, as ABCpdf does; Save hands the pages to PDFsharp 6.2.4 (PageRenderer.vb), and
' Rendering.Save makes EPS with Ghostscript (gs, eps2write).
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace WebSupergoo.ABCpdf7

    ''' <summary>A colour as red, green and blue, each 0 to 255; String is "r g b".</summary>
    Public Class XColor
        Public Property Red As Integer
        Public Property Green As Integer
        Public Property Blue As Integer

        Public Property [String] As String
            Get
                Return Red.ToString(CultureInfo.InvariantCulture) & " " & Green.ToString(CultureInfo.InvariantCulture) & " " & Blue.ToString(CultureInfo.InvariantCulture)
            End Get
            Set(value As String)
                Dim v() As Double = Doc.ParseNumbers(value)
                If v.Length <> 3 Then Throw New ArgumentException("Colour string must hold three numbers: " & value)
                Red = CInt(v(0))
                Green = CInt(v(1))
                Blue = CInt(v(2))
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A rectangle in points, origin bottom left. String is "left bottom right top" (the corners
    ''' may come in either order) or a paper name such as "A4" or "Letter" (portrait).
    ''' </summary>
    Public Class XRect
        Friend Left As Double
        Friend Bottom As Double
        Friend Right As Double
        Friend Top As Double

        Public ReadOnly Property Width As Double
            Get
                Return Right - Left
            End Get
        End Property

        Public ReadOnly Property Height As Double
            Get
                Return Top - Bottom
            End Get
        End Property

        Public Property [String] As String
            Get
                Return Doc.Num(Left) & " " & Doc.Num(Bottom) & " " & Doc.Num(Right) & " " & Doc.Num(Top)
            End Get
            Set(value As String)
                Dim size As Double() = PaperSize(value)
                If size IsNot Nothing Then
                    SetRect(0, 0, size(0), size(1))
                    Return
                End If
                Dim v() As Double = Doc.ParseNumbers(value)
                If v.Length <> 4 Then Throw New ArgumentException("Rectangle string must hold four numbers: " & value)
                SetRect(v(0), v(1), v(2), v(3))
            End Set
        End Property

        Friend Sub SetRect(x1 As Double, y1 As Double, x2 As Double, y2 As Double)
            Left = Math.Min(x1, x2)
            Right = Math.Max(x1, x2)
            Bottom = Math.Min(y1, y2)
            Top = Math.Max(y1, y2)
        End Sub

        ' Portrait paper sizes in points, by the first word of the name that is a paper name (so
        ' "A4 (210 x 297 mm)" is A4). Nothing when no word is one.
        Private Shared Function PaperSize(name As String) As Double()
            For Each word As String In name.ToUpperInvariant().Split(New Char() {" "c, "("c, ")"c, ","c, "-"c}, StringSplitOptions.RemoveEmptyEntries)
                Select Case word
                    Case "A3" : Return {842, 1191}
                    Case "A4" : Return {595, 842}
                    Case "A5" : Return {420, 595}
                    Case "B4" : Return {709, 1001}
                    Case "B5" : Return {499, 709}
                    Case "LETTER" : Return {612, 792}
                    Case "LEGAL" : Return {612, 1008}
                    Case "TABLOID", "LEDGER" : Return {792, 1224}
                End Select
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>Renders the current page to another format, chosen by the file extension.</summary>
    Public Class XRendering
        Private ReadOnly mDoc As Doc

        Friend Sub New(doc As Doc)
            mDoc = doc
        End Sub

        ''' <summary>Only ".eps" is supported: the current page through Ghostscript's eps2write.</summary>
        Public Sub Save(path As String)
            If Not String.Equals(IO.Path.GetExtension(path), ".eps", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("This stand-in renders EPS only: " & path)
            End If
            Dim tmp As String = IO.Path.GetTempFileName()
            Try
                mDoc.Save(tmp)
                Dim pageNo As Integer = mDoc.PageNumber(mDoc.Page)
                Dim psi As New ProcessStartInfo("gs")
                psi.Arguments = "-q -dNOPAUSE -dBATCH -dSAFER -sDEVICE=eps2write -dFirstPage=" & pageNo & " -dLastPage=" & pageNo &
                    " -sOutputFile=" & Quote(path) & " " & Quote(tmp)
                psi.UseShellExecute = False
                psi.RedirectStandardError = True
                psi.RedirectStandardOutput = True
                psi.CreateNoWindow = True
                Using p As Process = Process.Start(psi)
                    Dim err As String = p.StandardError.ReadToEnd()
                    p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    If p.ExitCode <> 0 Then Throw New IOException("Ghostscript could not write " & path & ": " & err)
                End Using
            Finally
                File.Delete(tmp)
            End Try
        End Sub

        Private Shared Function Quote(s As String) As String
            Return """" & s.Replace("""", "\""") & """"
        End Function
    End Class

    ''' <summary>
    ''' A PDF document. Drawing goes to the current page (one is added when there is none) inside
    ''' Rect, with Color and Width; coordinates are points, origin bottom left.
    ''' </summary>
    Public Class Doc
        Public ReadOnly Property Color As New XColor
        Public ReadOnly Property Rect As New XRect
        Public ReadOnly Property MediaBox As New XRect
        Public Property Width As Double = 1
        Public Property Units As String = "points"
        Public ReadOnly Property Rendering As XRendering

        ' Object table: pages, fonts, images and content streams share one ID sequence.
        Private ReadOnly mObjects As New Dictionary(Of Integer, Object)
        Private ReadOnly mPages As New List(Of PageData)
        Private mNextID As Integer = 1
        Private mPage As Integer

        Friend Class PageData
            Public ID As Integer
            Public Box As New XRect
            Public Contents As New List(Of String)
            Public Fonts As New Dictionary(Of String, Integer)
            Public Images As New Dictionary(Of String, Integer)
        End Class

        Friend Class FontData
            Public Name As String
        End Class

        Friend Class ImageData
            Public Png As Byte()
        End Class

        Public Sub New()
            Rendering = New XRendering(Me)
            MediaBox.String = "A4"
            Rect.String = MediaBox.String
        End Sub

        ''' <summary>The ID of the current page, 0 while the document has none.</summary>
        Public Property Page As Integer
            Get
                Return mPage
            End Get
            Set(value As Integer)
                If Not (mObjects.ContainsKey(value) AndAlso TypeOf mObjects(value) Is PageData) Then
                    Throw New ArgumentException("No page with ID " & value)
                End If
                mPage = value
            End Set
        End Property

        Public ReadOnly Property PageCount As Integer
            Get
                Return mPages.Count
            End Get
        End Property

        ''' <summary>Adds a page the size of MediaBox, makes it current and returns its ID.</summary>
        Public Function AddPage() As Integer
            Dim pg As New PageData
            pg.ID = NewID(pg)
            pg.Box.String = MediaBox.String
            mPages.Add(pg)
            mPage = pg.ID
            Return pg.ID
        End Function

        Public Function AddLine(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Integer
            Return AddGraphic("q " & Num(Width) & " w " & ColorOps(True) & " " & Num(x1) & " " & Num(y1) & " m " & Num(x2) & " " & Num(y2) & " l S Q")
        End Function

        ''' <summary>An ellipse inscribed in Rect, filled or outlined.</summary>
        Public Function AddOval(filled As Boolean) As Integer
            Const k As Double = 0.5522847498
            Dim cx As Double = (Rect.Left + Rect.Right) / 2
            Dim cy As Double = (Rect.Bottom + Rect.Top) / 2
            Dim rx As Double = Rect.Width / 2
            Dim ry As Double = Rect.Height / 2
            Dim s As New StringBuilder("q ")
            s.Append(If(filled, ColorOps(False), Num(Width) & " w " & ColorOps(True)))
            s.Append(" " & Num(cx + rx) & " " & Num(cy) & " m")
            s.Append(" " & Num(cx + rx) & " " & Num(cy + k * ry) & " " & Num(cx + k * rx) & " " & Num(cy + ry) & " " & Num(cx) & " " & Num(cy + ry) & " c")
            s.Append(" " & Num(cx - k * rx) & " " & Num(cy + ry) & " " & Num(cx - rx) & " " & Num(cy + k * ry) & " " & Num(cx - rx) & " " & Num(cy) & " c")
            s.Append(" " & Num(cx - rx) & " " & Num(cy - k * ry) & " " & Num(cx - k * rx) & " " & Num(cy - ry) & " " & Num(cx) & " " & Num(cy - ry) & " c")
            s.Append(" " & Num(cx + k * rx) & " " & Num(cy - ry) & " " & Num(cx + rx) & " " & Num(cy - k * ry) & " " & Num(cx + rx) & " " & Num(cy) & " c")
            s.Append(If(filled, " h f Q", " h S Q"))
            Return AddGraphic(s.ToString())
        End Function

        Public Function FillRect() As Integer
            Return AddGraphic("q " & ColorOps(False) & " " & RectOps() & " f Q")
        End Function

        Public Function FrameRect() As Integer
            Return AddGraphic("q " & Num(Width) & " w " & ColorOps(True) & " " & RectOps() & " S Q")
        End Function

        ''' <summary>Draws the image stretched to fill Rect.</summary>
        Public Function AddImage(image As Bitmap) As Integer
            Dim img As New ImageData
            Using ms As New MemoryStream
                image.Save(ms, Imaging.ImageFormat.Png)
                img.Png = ms.ToArray()
            End Using
            Dim id As Integer = NewID(img)
            Dim pg As PageData = CurrentPage()
            pg.Images("Im" & id) = id
            pg.Contents.Add("q " & Num(Rect.Width) & " 0 0 " & Num(Rect.Height) & " " & Num(Rect.Left) & " " & Num(Rect.Bottom) & " cm /Im" & id & " Do Q")
            Return id
        End Function

        ''' <summary>Adds a font by face name and returns its object ID (one per name).</summary>
        Public Function AddFont(name As String) As Integer
            For Each kv As KeyValuePair(Of Integer, Object) In mObjects
                Dim f As FontData = TryCast(kv.Value, FontData)
                If f IsNot Nothing AndAlso String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase) Then Return kv.Key
            Next
            Dim fd As New FontData
            fd.Name = name
            Return NewID(fd)
        End Function

        ''' <summary>
        ''' Adds an object given as PDF text and returns its ID. Only content stream objects are
        ''' taken: "&lt;&lt; ... &gt;&gt; stream", the operators, "endstream".
        ''' </summary>
        Public Function AddObject(text As String) As Integer
            Dim i As Integer = text.IndexOf("stream", StringComparison.Ordinal)
            Dim j As Integer = text.LastIndexOf("endstream", StringComparison.Ordinal)
            If i < 0 OrElse j < i + 6 Then Throw New NotSupportedException("This stand-in takes content stream objects only.")
            Return NewID(text.Substring(i + 6, j - i - 6).Trim())
        End Function

        ''' <summary>
        ''' Sets a value in an object's dictionary. Supported on a page: "/Contents*[]:Ref" appends the
        ''' content stream object whose ID is given, and "/Resources*/Font*/NAME:Ref" names a font
        ''' object for the page's content.
        ''' </summary>
        Public Sub SetInfo(id As Integer, type As String, info As String)
            Dim pg As PageData = Nothing
            If mObjects.ContainsKey(id) Then pg = TryCast(mObjects(id), PageData)
            If pg Is Nothing Then Throw New ArgumentException("No page with ID " & id)
            Dim ref As Integer = Integer.Parse(info, CultureInfo.InvariantCulture)
            If type = "/Contents*[]:Ref" Then
                Dim content As String = TryCast(mObjects(ref), String)
                If content Is Nothing Then Throw New ArgumentException("Object " & ref & " is not a content stream")
                pg.Contents.Add(content)
            ElseIf type.StartsWith("/Resources*/Font*/", StringComparison.Ordinal) AndAlso type.EndsWith(":Ref", StringComparison.Ordinal) Then
                If Not TypeOf mObjects(ref) Is FontData Then Throw New ArgumentException("Object " & ref & " is not a font")
                pg.Fonts(type.Substring(18, type.Length - 22)) = ref
            Else
                Throw New NotSupportedException("This stand-in does not set " & type)
            End If
        End Sub

        ''' <summary>Writes the document as a PDF file.</summary>
        Public Sub Save(path As String)
            If mPages.Count = 0 Then AddPage()
            PageRenderer.Save(Me, path)
        End Sub

        Friend ReadOnly Property Pages As List(Of PageData)
            Get
                Return mPages
            End Get
        End Property

        Friend Function FontName(id As Integer) As String
            Return DirectCast(mObjects(id), FontData).Name
        End Function

        Friend Function ImagePng(id As Integer) As Byte()
            Return DirectCast(mObjects(id), ImageData).Png
        End Function

        Friend Function PageNumber(id As Integer) As Integer
            For i As Integer = 0 To mPages.Count - 1
                If mPages(i).ID = id Then Return i + 1
            Next
            Return 1
        End Function

        Private Function NewID(o As Object) As Integer
            Dim id As Integer = mNextID
            mNextID += 1
            mObjects(id) = o
            Return id
        End Function

        Private Function CurrentPage() As PageData
            If mPage = 0 Then AddPage()
            Return DirectCast(mObjects(mPage), PageData)
        End Function

        Private Function AddGraphic(ops As String) As Integer
            CurrentPage().Contents.Add(ops)
            Return NewID(ops)
        End Function

        Private Function ColorOps(stroke As Boolean) As String
            Return Num(Color.Red / 255.0) & " " & Num(Color.Green / 255.0) & " " & Num(Color.Blue / 255.0) & If(stroke, " RG", " rg")
        End Function

        Private Function RectOps() As String
            Return Num(Rect.Left) & " " & Num(Rect.Bottom) & " " & Num(Rect.Width) & " " & Num(Rect.Height) & " re"
        End Function

        Friend Shared Function Num(v As Double) As String
            Return v.ToString("0.#####", CultureInfo.InvariantCulture)
        End Function

        Friend Shared Function ParseNumbers(s As String) As Double()
            Dim parts() As String = s.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim v(parts.Length - 1) As Double
            For i As Integer = 0 To parts.Length - 1
                v(i) = Double.Parse(parts(i), NumberStyles.Float, CultureInfo.InvariantCulture)
            Next
            Return v
        End Function
    End Class
End Namespace
