Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' A whole design as stored in a .lc8 file and in the templates of TemplateResource: the XML root
''' &lt;clsLace8Design&gt;, read with XmlSerializer. Every part except Items may be left out of the
''' XML; CopyToDoc then leaves that part of the document as it is. There is no writer: saving is
''' disabled in this demo build.
''' </summary>
Public Class clsLace8Design
    Public Items As New List(Of clsLaceItem)
    Public Grid As clsGridParams
    Public IsLogGrid As Boolean
    Public Layers As LaceLayers
    Public Colours As DrawColours
    Public Draw As DrawParams
    Public Guidelines As List(Of Guideline)
    Public Background As clsBackground
    Public RulerPrefs As clsRulerPrefs
    Public PrintItems As PrintItemsStruct
    Public PrintThread As String

    ''' <summary>
    ''' Reads a .lc8 file. Errors are left to the caller (OpenFile shows its load-error message).
    ''' </summary>
    Public Shared Function LoadFromFile(fileName As String) As clsLace8Design
        Using sr As New StreamReader(fileName)
            Dim x As New XmlSerializer(GetType(clsLace8Design))
            Return CType(x.Deserialize(sr), clsLace8Design)
        End Using
    End Function

    ''' <summary>
    ''' Puts the design into doc: its items are added with new IDs from doc.GUID, and the grid,
    ''' layers, colours, widths, guidelines, background, ruler settings, print items, log-grid flag
    ''' and print thread it holds replace the document's. Then the window is redrawn.
    ''' </summary>
    Public Sub CopyToDoc(doc As frmDocument)
        For Each it As clsLaceItem In Items
            Dim n As New clsLaceItem(it)
            n.ID = doc.GUID
            doc.GUID += 1
            n.Selected = False
            doc.Items.Add(n)
        Next

        If Grid IsNot Nothing Then doc.Grid = Grid
        doc.IsLogGrid = IsLogGrid
        If Layers IsNot Nothing Then
            Layers.FillSlots()
            doc.Layers = Layers
        End If
        If Colours IsNot Nothing Then doc.Colours = Colours
        If Draw IsNot Nothing Then doc.Draw = Draw
        If Guidelines IsNot Nothing Then
            doc.Guidelines.Clear()
            doc.Guidelines.AddRange(Guidelines)
        End If
        If Background IsNot Nothing Then doc.background = Background
        If RulerPrefs IsNot Nothing Then
            doc.RulerPrefs.Copy(RulerPrefs)
            doc.hRuler.Visible = doc.RulerPrefs.RulersVisible
            doc.vRuler.Visible = doc.RulerPrefs.RulersVisible
        End If
        If PrintItems IsNot Nothing Then
            PrintItems.FillSlots()
            doc.PrintItems = PrintItems
        End If
        If PrintThread IsNot Nothing Then doc.PrintThread = PrintThread

        ' A polar grid has a different sheet size.
        doc.SetAutoscrollValues(doc.ScaleFactor)
        doc.screen.Refresh()
        doc.hRuler.Refresh()
        doc.vRuler.Refresh()
    End Sub
End Class
