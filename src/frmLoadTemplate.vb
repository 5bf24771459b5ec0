' Shows the design templates stored as XML strings in the template resources and lets the user
' pick one. On OK, it copies the picked template into the document in doc. On load, the list view
' is filled from a name-to-XML dictionary. Each selection change deserializes the chosen entry
' into content, and OK stays enabled only while an item is selected.
Imports System.Xml
Imports System.Xml.Serialization
Public Class frmLoadTemplate
    Public doc As frmDocument
    Public mdi As frmMain
    Public SelectedTemplate As String = ""
    Dim TemplateItems As New List(Of clsLaceItem)
    Dim templates As Dictionary(Of String, String)
    Dim content As clsLace8Design

    Private Sub frmLoadTemplate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadTemplates()
    End Sub

    Public Function GetMyResourcesDictionary() As Dictionary(Of String, String)
        Dim buffer As New Dictionary(Of String, String)()
        Dim resourcesList As New List(Of String)()
        Try
            Dim dictEnumerator As IDictionaryEnumerator
            Dim resourceSet As Resources.ResourceSet
            ' Gets the resource set for culture "en", creating it if needed and falling back to
            ' parent cultures. Keys are collected first and their text is read afterwards through
            ' GetItem.
            resourceSet = My.Resources.TemplateResource.ResourceManager.GetResourceSet(New Globalization.CultureInfo("en"), True, True)
            dictEnumerator = resourceSet.GetEnumerator()
            While dictEnumerator.MoveNext
                resourcesList.Add(dictEnumerator.Key.ToString())
            End While
            For Each resourceName As String In resourcesList
                Debug.Print(resourceName)
                ' Underscores become spaces for display, so "Small_Edge" is listed as "Small
                ' Edge". Two keys that differ only by underscore versus space collide here, and
                ' Add throws.
                buffer.Add(resourceName.Replace("_", " "), GetItem(resourceName))
            Next
            resourcesList = Nothing
        Catch ex As Exception
            ' On any failure, whatever was added to buffer so far is still returned.
            MsgBox(My.Resources.Error_loading_templates____ & ex.Message)
        End Try
        Return (buffer)
    End Function

    Public Function GetItem(resourceName As String) As String
        Dim Text As String = CStr(My.Resources.TemplateResource.ResourceManager.GetObject(resourceName))
        Return Text
    End Function

    Private Sub loadTemplates()
        templates = GetMyResourcesDictionary()
        For Each aa As KeyValuePair(Of String, String) In templates
            ListViewTemplates.Items.Add(aa.Key.ToString)
        Next
    End Sub

    Public Sub ShowTemplate()
        If ListViewTemplates.SelectedItems.Count = 0 Then Exit Sub
        content = Nothing
        For Each ss As KeyValuePair(Of String, String) In templates
            ' The match is on the displayed text, so list items must equal the dictionary keys
            ' exactly.
            If ss.Key = ListViewTemplates.SelectedItems(0).Text Then
                Dim xmlSerializer = New Xml.Serialization.XmlSerializer(GetType(clsLace8Design))
                content = xmlSerializer.Deserialize(New System.IO.StringReader(ss.Value))
            End If
        Next

        If content Is Nothing Then Exit Sub
        For Each aa As clsLaceItem In content.Items
            TemplateItems.Add(New clsLaceItem(aa))
        Next
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' content holds the template parsed at the last selection, which ShowTemplate sets before
        ' OK is enabled.
        content.CopyToDoc(doc)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub ListViewTemplates_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListViewTemplates.ItemSelectionChanged
        ' This event also fires when an item is deselected, so OK is disabled whenever nothing is
        ' selected.
        If ListViewTemplates.SelectedItems.Count = 0 Then
            cmdOK.Enabled = False
        Else
            ShowTemplate()
            cmdOK.Enabled = True
        End If
    End Sub
End Class
