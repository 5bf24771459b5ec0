' Stand-in for WebSupergoo ABCpdf 7: the part that writes the PDF file. Each page's content
' operators (from Doc's drawing calls and from content streams added with AddObject/SetInfo) are
' played onto a PDFsharp 6.2.4 page, so PDFsharp writes the file, embeds the fonts and the images.
' Fonts are found through fontconfig (fc-match), TrueType files only.
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports PColor = PdfSharp.Drawing.XColor

Namespace WebSupergoo.ABCpdf7

    Friend NotInheritable Class PageRenderer

        Private Shared ReadOnly FontLock As New Object
        Private Shared mFontResolverSet As Boolean

        Private Class GState
            Public LineWidth As Double = 1
            Public Stroke As PColor = XColors.Black
            Public Fill As PColor = XColors.Black
            Public FontName As String
            Public FontSize As Double
            Public Saved As XGraphicsState

            Public Function Copy() As GState
                Return DirectCast(MemberwiseClone(), GState)
            End Function
        End Class

        Private ReadOnly mDoc As Doc
        Private ReadOnly mPage As Doc.PageData
        Private ReadOnly mGfx As XGraphics
        Private mState As New GState
        Private ReadOnly mStack As New Stack(Of GState)
        Private mPath As XGraphicsPath
        Private mSegments As Integer
        Private mCur As XPoint
        Private mFigureStart As XPoint
        Private mClipPending As Boolean
        Private mTextX As Double
        Private mTextY As Double
        Private mLineX As Double
        Private mLineY As Double
        Private ReadOnly mOperands As New List(Of Object)

        Friend Shared Sub Save(doc As Doc, path As String)
            UseFontconfig()
            Using pdf As New PdfDocument
                For Each pg As Doc.PageData In doc.Pages
                    Dim page As PdfPage = pdf.AddPage()
                    page.Width = XUnit.FromPoint(pg.Box.Width)
                    page.Height = XUnit.FromPoint(pg.Box.Height)
                    Using gfx As XGraphics = XGraphics.FromPdfPage(page)
                        ' PDF user space has its origin bottom left with y up; PDFsharp draws top down.
                        gfx.MultiplyTransform(New XMatrix(1, 0, 0, -1, -pg.Box.Left, pg.Box.Top), XMatrixOrder.Prepend)
                        Dim r As New PageRenderer(doc, pg, gfx)
                        For Each content As String In pg.Contents
                            r.Play(content)
                        Next
                        r.Finish()
                    End Using
                Next
                pdf.Save(path)
            End Using
        End Sub

        Private Sub New(doc As Doc, page As Doc.PageData, gfx As XGraphics)
            mDoc = doc
            mPage = page
            mGfx = gfx
        End Sub

        Private Sub Finish()
            While mStack.Count > 0
                mGfx.Restore(mState.Saved)
                mState = mStack.Pop()
            End While
        End Sub

        ' Reads the operators of one content stream and carries them out.
        Private Sub Play(content As String)
            Dim i As Integer = 0
            Dim n As Integer = content.Length
            While i < n
                Dim ch As Char = content(i)
                If Char.IsWhiteSpace(ch) Then
                    i += 1
                ElseIf ch = "("c Then
                    mOperands.Add(ReadString(content, i))
                ElseIf ch = "/"c Then
                    Dim j As Integer = i + 1
                    While j < n AndAlso Not Char.IsWhiteSpace(content(j)) AndAlso "/()[]<>".IndexOf(content(j)) < 0
                        j += 1
                    End While
                    mOperands.Add(New PdfName(content.Substring(i + 1, j - i - 1)))
                    i = j
                ElseIf Char.IsDigit(ch) OrElse ch = "-"c OrElse ch = "+"c OrElse ch = "."c Then
                    Dim j As Integer = i + 1
                    While j < n AndAlso (Char.IsDigit(content(j)) OrElse content(j) = "."c)
                        j += 1
                    End While
                    mOperands.Add(Double.Parse(content.Substring(i, j - i), NumberStyles.Float, CultureInfo.InvariantCulture))
                    i = j
                Else
                    ' PDF content may hold hex strings and arrays as operands, but this stub does
                    ' not read them. A "<" or "[" reaches this branch as a one-character operator,
                    ' which Execute rejects.
                    Dim j As Integer = i + 1
                    While j < n AndAlso (Char.IsLetter(content(j)) OrElse content(j) = "*"c)
                        j += 1
                    End While
                    Execute(content.Substring(i, j - i))
                    mOperands.Clear()
                    i = j
                End If
            End While
        End Sub

        ' A literal string: balanced parentheses, backslash escapes.
        Private Shared Function ReadString(s As String, ByRef i As Integer) As String
            Dim sb As New StringBuilder
            Dim depth As Integer = 1
            i += 1
            While i < s.Length
                Dim ch As Char = s(i)
                ' A backslash before a line break is a line continuation in PDF and yields no
                ' character, but here the break falls to Case Else and stays in the string. A
                ' backslash before any other unlisted character keeps that character, as PDF does.
                If ch = "\"c AndAlso i + 1 < s.Length Then
                    i += 1
                    Dim e As Char = s(i)
                    Select Case e
                        Case "n"c : sb.Append(ControlChars.Lf)
                        Case "r"c : sb.Append(ControlChars.Cr)
                        Case "t"c : sb.Append(ControlChars.Tab)
                        Case "b"c : sb.Append(ControlChars.Back)
                        Case "f"c : sb.Append(ControlChars.FormFeed)
                        Case "0"c To "7"c
                            Dim j As Integer = i
                            While j < s.Length AndAlso j < i + 3 AndAlso s(j) >= "0"c AndAlso s(j) <= "7"c
                                j += 1
                            End While
                            sb.Append(ChrW(Convert.ToInt32(s.Substring(i, j - i), 8)))
                            i = j - 1
                        Case Else : sb.Append(e)
                    End Select
                ElseIf ch = "("c Then
                    depth += 1
                    sb.Append(ch)
                ElseIf ch = ")"c Then
                    depth -= 1
                    If depth = 0 Then
                        i += 1
                        Return sb.ToString()
                    End If
                    sb.Append(ch)
                Else
                    sb.Append(ch)
                End If
                i += 1
            End While
            Throw New FormatException("Unterminated string in page content")
        End Function

        Private Function Num(k As Integer) As Double
            Return CDbl(mOperands(k))
        End Function

        Private Function Pt(k As Integer) As XPoint
            Return New XPoint(Num(k), Num(k + 1))
        End Function

        Private Function Rgb(k As Integer) As PColor
            Return PColor.FromArgb(ToByte(Num(k)), ToByte(Num(k + 1)), ToByte(Num(k + 2)))
        End Function

        Private Shared Function ToByte(v As Double) As Integer
            Return CInt(Math.Max(0, Math.Min(255, Math.Round(v * 255))))
        End Function

        Private Sub Execute(op As String)
            Select Case op
                Case "q"
                    Dim st As GState = mState.Copy()
                    st.Saved = mGfx.Save()
                    mStack.Push(mState)
                    mState = st
                Case "Q"
                    ' A path left unpainted is dropped, as in PDF.
                    EndPath()
                    If mStack.Count > 0 Then
                        mGfx.Restore(mState.Saved)
                        mState = mStack.Pop()
                    End If
                Case "cm"
                    mGfx.MultiplyTransform(New XMatrix(Num(0), Num(1), Num(2), Num(3), Num(4), Num(5)), XMatrixOrder.Prepend)
                Case "w"
                    mState.LineWidth = Num(0)
                Case "RG"
                    mState.Stroke = Rgb(0)
                Case "rg"
                    mState.Fill = Rgb(0)
                Case "m"
                    If mPath Is Nothing Then NewPath() Else mPath.StartFigure()
                    mCur = Pt(0)
                    mFigureStart = mCur
                Case "l"
                    If mPath Is Nothing Then NewPath()
                    mPath.AddLine(mCur, Pt(0))
                    mCur = Pt(0)
                    mSegments += 1
                Case "c"
                    If mPath Is Nothing Then NewPath()
                    mPath.AddBezier(mCur, Pt(0), Pt(2), Pt(4))
                    mCur = Pt(4)
                    mSegments += 1
                Case "h"
                    If mPath IsNot Nothing Then
                        mPath.CloseFigure()
                        mCur = mFigureStart
                    End If
                Case "re"
                    If mPath Is Nothing Then NewPath() Else mPath.StartFigure()
                    mPath.AddRectangle(Num(0), Num(1), Num(2), Num(3))
                    mCur = Pt(0)
                    mFigureStart = mCur
                    mSegments += 1
                Case "S"
                    If mSegments > 0 Then mGfx.DrawPath(New XPen(mState.Stroke, mState.LineWidth), mPath)
                    EndPath()
                Case "f", "F"
                    If mSegments > 0 Then mGfx.DrawPath(New XSolidBrush(mState.Fill), mPath)
                    EndPath()
                Case "W"
                    mClipPending = True
                Case "n"
                    EndPath()
                Case "BT"
                    mTextX = 0 : mTextY = 0 : mLineX = 0 : mLineY = 0
                Case "ET"
                Case "Tf"
                    Dim name As String = DirectCast(mOperands(0), PdfName).Name
                    If Not mPage.Fonts.ContainsKey(name) Then Throw New InvalidOperationException("Font /" & name & " is not in the page resources")
                    mState.FontName = mDoc.FontName(mPage.Fonts(name))
                    mState.FontSize = Num(1)
                Case "Td"
                    mLineX += Num(0)
                    mLineY += Num(1)
                    mTextX = mLineX
                    mTextY = mLineY
                Case "Tj"
                    ShowText(CStr(mOperands(0)))
                Case "Do"
                    Dim name As String = DirectCast(mOperands(0), PdfName).Name
                    Dim img As XImage
                    Using ms As New MemoryStream(mDoc.ImagePng(mPage.Images(name)))
                        img = XImage.FromStream(ms)
                        ' The unit square, top row at y = 1.
                        Dim st As XGraphicsState = mGfx.Save()
                        mGfx.MultiplyTransform(New XMatrix(1, 0, 0, -1, 0, 1), XMatrixOrder.Prepend)
                        mGfx.DrawImage(img, 0, 0, 1, 1)
                        mGfx.Restore(st)
                    End Using
                Case Else
                    ' Only the operators listed above are carried out. Others that PDF defines,
                    ' such as W*, Tm, T*, TJ, colour-space or dash operators, throw
                    ' NotSupportedException here rather than being drawn.
                    Throw New NotSupportedException("Page content operator not supported: " & op)
            End Select
        End Sub

        Private Sub NewPath()
            mPath = New XGraphicsPath()
            mPath.FillMode = XFillMode.Winding
            mSegments = 0
        End Sub

        ' Ends the current path; a W before the painting operator makes it the new clip.
        Private Sub EndPath()
            If mClipPending AndAlso mPath IsNot Nothing Then mGfx.IntersectClip(mPath)
            mClipPending = False
            mPath = Nothing
            mSegments = 0
        End Sub

        Private Sub ShowText(s As String)
            If mState.FontName Is Nothing OrElse mState.FontSize <= 0 OrElse s.Length = 0 Then Return
            Dim font As New XFont(mState.FontName, mState.FontSize)
            ' Glyphs are drawn upright at the baseline point of text space.
            Dim st As XGraphicsState = mGfx.Save()
            mGfx.MultiplyTransform(New XMatrix(1, 0, 0, -1, mTextX, mTextY), XMatrixOrder.Prepend)
            mGfx.DrawString(s, font, New XSolidBrush(mState.Fill), 0, 0, XStringFormats.BaseLineLeft)
            mGfx.Restore(st)
            mTextX += mGfx.MeasureString(s, font).Width
        End Sub

        Private Class PdfName
            Public ReadOnly Name As String
            Public Sub New(n As String)
                Name = n
            End Sub
        End Class

        Private Shared Sub UseFontconfig()
            SyncLock FontLock
                If mFontResolverSet Then Return
                If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New FontconfigResolver()
                mFontResolverSet = True
            End SyncLock
        End Sub

        ''' <summary>Finds a TrueType file for a face name through fontconfig's fc-match.</summary>
        Private Class FontconfigResolver
            Implements IFontResolver

            Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
                Dim pattern As String = familyName.Replace("\", "\\").Replace(":", "\:").Replace("-", "\-").Replace(",", "\,")
                If isBold Then pattern &= ":bold"
                If isItalic Then pattern &= ":italic"
                Dim file As String = FcMatch("-f ""%{file}"" """ & pattern.Replace("""", "") & ":fontformat=TrueType""")
                If Not IsTrueType(file) Then
                    file = Nothing
                    For Each line As String In FcMatch("-s -f ""%{file}\n"" """ & pattern.Replace("""", "") & """").Split(ControlChars.Lf)
                        If IsTrueType(line) Then
                            file = line
                            Exit For
                        End If
                    Next
                End If
                If file Is Nothing Then Return Nothing
                Return New FontResolverInfo(file)
            End Function

            Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
                Return System.IO.File.ReadAllBytes(faceName)
            End Function

            Private Shared Function IsTrueType(file As String) As Boolean
                Return Not String.IsNullOrEmpty(file) AndAlso file.EndsWith(".ttf", StringComparison.OrdinalIgnoreCase) AndAlso System.IO.File.Exists(file)
            End Function

            Private Shared Function FcMatch(args As String) As String
                Try
                    Dim psi As New ProcessStartInfo("fc-match", args)
                    psi.UseShellExecute = False
                    psi.RedirectStandardOutput = True
                    psi.CreateNoWindow = True
                    Using p As Process = Process.Start(psi)
                        Dim s As String = p.StandardOutput.ReadToEnd()
                        p.WaitForExit()
                        Return s.Trim()
                    End Using
                Catch ex As ComponentModel.Win32Exception
                    Return ""
                End Try
            End Function
        End Class
    End Class
End Namespace
