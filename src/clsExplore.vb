' Fills a TreeView from the XML document embedded as the Explore resource, handing its root
' element to Util.AddTreeViewChildNodes; failures are only logged.
Imports System.Xml
Imports System.IO

Public Class clsExplore
    Private Function GetResourceExplore()
        Return New MemoryStream(My.Resources.Explore)
    End Function
    Public Sub LoadTreeViewFromXmlFile(ByVal trv As TreeView)
        Try
            Dim xml_doc As New XmlDocument()
            ' Setting XmlResolver to Nothing stops external references from being resolved.
            xml_doc.XmlResolver = Nothing
            xml_doc.Load(GetResourceExplore)
            Util.AddTreeViewChildNodes(trv.Nodes, xml_doc.DocumentElement)
        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod.Name & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
