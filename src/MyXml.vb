''' <summary>
''' Settings and connection strings are saved to and loaded from XML files in the current working
''' directory, and a settings table with field labels is read back. Save and SaveConnections turn
''' every public property of the object, inherited ones included, into one child element named after
''' it. GetData and GetConnections walk the same property list and look each element up by tag name.
''' A property with no matching element keeps its default during settings loading. GetXMLData and
''' FindFeildLabel work together: the table from the first is searched by the second.
''' </summary>
Public Class MyXml

    Const settingsfile As String = "settings.xml"
    Const connectionsfile As String = "connections.xml"
    Public Sub Save(ByVal SetupInfo As Setup_Info)
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.LoadXml("<settings></settings>")

        Dim SysTypeInfo As Type = SetupInfo.GetType
        Dim pls = SysTypeInfo.GetProperties()
        For Each pl As Reflection.PropertyInfo In pls
            Dim pname As String = pl.Name
            Dim xEmt As Xml.XmlElement = xmlDoc.CreateElement(pname)
            With xEmt
                ' The property value is converted implicitly to a string for InnerText, so a
                ' Boolean becomes "True" or "False" and GetData can convert it back.
                .InnerText = pl.GetValue(SetupInfo)
            End With
            xmlDoc.DocumentElement.AppendChild(xEmt)
        Next
        xmlDoc.PreserveWhitespace = True
        xmlDoc.Save(settingsfile)


    End Sub
    Public Function GetData() As Setup_Info
        ' If the file is missing, Load fails and execution continues with an empty document, so
        ' every property keeps its default or gets the fallback values below.
        On Error Resume Next
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.Load(settingsfile)
        Dim SetupInfo As New Setup_Info
        Dim SysTypeInfo As Type = SetupInfo.GetType
        Dim pls = SysTypeInfo.GetProperties()
        For Each pl In pls
            Dim pname As String = pl.Name
            ' GetElementsByTagName searches the whole document, and only the first match is used.
            Dim nodes As Xml.XmlNodeList = xmlDoc.GetElementsByTagName(pname)
            If nodes.Count > 0 Then
                ' The conversion is picked by the property's type name, and any type not listed is
                ' assigned the raw text. For example, an Int32 element containing 5 is converted
                ' to the integer 5 before SetValue.
                Select Case pl.PropertyType.FullName
                    Case "System.Int32"
                        pl.SetValue(SetupInfo, Convert.ToInt32(nodes.Item(0).InnerXml))
                    Case "System.DateTime"
                        pl.SetValue(SetupInfo, Convert.ToDateTime(nodes.Item(0).InnerXml))
                    Case "System.Single"
                        pl.SetValue(SetupInfo, Convert.ToSingle(nodes.Item(0).InnerXml))
                    Case "System.Boolean"
                        pl.SetValue(SetupInfo, Convert.ToBoolean(nodes.Item(0).InnerXml))
                    Case Else
                        pl.SetValue(SetupInfo, nodes.Item(0).InnerText)
                End Select
            End If
        Next
        With SetupInfo
            ' These fallbacks fill string settings that came back empty, either because the file
            ' lacks the element or because its text was empty.
            If .InvoiceFormat = "" Then .InvoiceFormat = "Default"
            If .FBR_REST_Uri = "" Then .FBR_REST_Uri = "http://localhost:8524/api/IMSFiscal/GetInvoiceNumberByModel"
            If .FBR_PCTCode = "" Then .FBR_PCTCode = "11001010"
        End With
        Return SetupInfo
    End Function




    Public Function GetConnections() As POS_Connections
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.Load(connectionsfile)
        Dim ConnectionInfo As New POS_Connections
        Dim SysTypeInfo As Type = ConnectionInfo.GetType
        Dim pls = SysTypeInfo.GetProperties()
        For Each pl In pls
            Dim pname As String = pl.Name
            Dim nodes As Xml.XmlNodeList = xmlDoc.GetElementsByTagName(pname)
            ' Each property needs a matching element, since Item(0) returns Nothing when none
            ' exists and this line then throws, with no error handler here. The text is assigned
            ' unconverted, which suits String properties only.
            pl.SetValue(ConnectionInfo, nodes.Item(0).InnerXml)
        Next
        Return ConnectionInfo
    End Function


    Public Sub SaveConnections(ByVal value As POS_Connections)
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.LoadXml("<connections></connections>")

        Dim SysTypeInfo As Type = value.GetType
        Dim pls = SysTypeInfo.GetProperties()
        For Each pl As Reflection.PropertyInfo In pls
            Dim pname As String = pl.Name
            Dim xEmt As Xml.XmlElement = xmlDoc.CreateElement(pname)
            With xEmt
                .InnerText = pl.GetValue(value)
            End With
            xmlDoc.DocumentElement.AppendChild(xEmt)
        Next
        xmlDoc.PreserveWhitespace = True
        xmlDoc.Save(connectionsfile)


    End Sub



    Public Function GetXMLData() As DataTable
        Dim newXml As New Xml.XmlDocument
        newXml.Load(settingsfile)

        Dim xnr As New Xml.XmlNodeReader(newXml)

        Dim ds As New DataSet
        ' ReadXml infers tables from the element structure, and only the first inferred table is
        ' returned.
        ds.ReadXml(xnr)
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' The table is expected to have FieldName and LongLabel columns. The field name itself is
    ''' returned when no row matches, and also on any error.
    ''' </summary>
    Public Function FindFeildLabel(ByVal xmlDataTable As DataTable, ByVal FieldName As String) As String
        On Error Resume Next
        Dim value As String = FieldName
        ' Single quotes are doubled for the filter expression, so O'Neil becomes
        ' FieldName='O''Neil'.
        Dim dv() As DataRow = xmlDataTable.Select("FieldName='" & Replace(FieldName, "'", "''") & "'")
        If dv.Count > 0 Then
            value = dv(0).Item("LongLabel").ToString
        End If
        Return value
    End Function

End Class
