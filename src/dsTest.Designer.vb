Option Strict Off
Option Explicit On

Partial Public Class dsTest
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SetupDataTable
        Inherits Global.System.Data.TypedTableBase(Of SetupRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FBRPOSCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBRPOSCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FBRPOSIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBRPOSId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FBRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SetupRow
            Get
                Return CType(Me.Rows(index),SetupRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SetupRowChanging As SetupRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SetupRowChanged As SetupRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SetupRowDeleting As SetupRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SetupRowDeleted As SetupRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddSetupRow(ByVal row As SetupRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddSetupRow( _
                    ByVal ID As Integer,  _
                    ByVal BranchID As String,  _
                    ByVal BranchName As String,  _
                    ByVal LOCATION As String,  _
                    ByVal Telephone As String,  _
                    ByVal BeginDate As Date,  _
                    ByVal EndDate As Date,  _
                    ByVal DocID As Double,  _
                    ByVal SalesTax As Double,  _
                    ByVal RegistrationNo As String,  _
                    ByVal PrintUAN As Integer,  _
                    ByVal CreditPolicy As Double,  _
                    ByVal StockTakingDate As Date,  _
                    ByVal OHSComments As Integer,  _
                    ByVal DefaultDisc As Integer,  _
                    ByVal NewDocID As Integer,  _
                    ByVal AllowNegative As Short,  _
                    ByVal SaveBillMessage As Short,  _
                    ByVal DefaultCustID As String,  _
                    ByVal CustPrefix As String,  _
                    ByVal CustErr As Short,  _
                    ByVal Header1 As String,  _
                    ByVal Header2 As String,  _
                    ByVal Header3 As String,  _
                    ByVal Header4 As String,  _
                    ByVal Header5 As String,  _
                    ByVal Header6 As String,  _
                    ByVal Header7 As String,  _
                    ByVal Header8 As String,  _
                    ByVal Footer1 As String,  _
                    ByVal Footer2 As String,  _
                    ByVal Footer3 As String,  _
                    ByVal Footer4 As String,  _
                    ByVal Footer5 As String,  _
                    ByVal Footer6 As String,  _
                    ByVal Footer7 As String,  _
                    ByVal Footer8 As String,  _
                    ByVal url As String,  _
                    ByVal idays As Short,  _
                    ByVal HeaderText As String,  _
                    ByVal FooterText As String,  _
                    ByVal TSCPrinter As String,  _
                    ByVal FBRPOSCode As String,  _
                    ByVal FBRPOSId As String,  _
                    ByVal FBR As Short) As SetupRow
            Dim rowSetupRow As SetupRow = CType(Me.NewRow,SetupRow)
            Dim columnValuesArray() As Object = New Object() {ID, BranchID, BranchName, LOCATION, Telephone, BeginDate, EndDate, DocID, SalesTax, RegistrationNo, PrintUAN, CreditPolicy, StockTakingDate, OHSComments, DefaultDisc, NewDocID, AllowNegative, SaveBillMessage, DefaultCustID, CustPrefix, CustErr, Header1, Header2, Header3, Header4, Header5, Header6, Header7, Header8, Footer1, Footer2, Footer3, Footer4, Footer5, Footer6, Footer7, Footer8, url, idays, HeaderText, FooterText, TSCPrinter, FBRPOSCode, FBRPOSId, FBR}
            rowSetupRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSetupRow)
            Return rowSetupRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As SetupRow
            Return CType(Me.Rows.Find(New Object() {ID}),SetupRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SetupDataTable = CType(MyBase.Clone,SetupDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SetupDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnBranchID = MyBase.Columns("BranchID")
            Me.columnBranchName = MyBase.Columns("BranchName")
            Me.columnLOCATION = MyBase.Columns("LOCATION")
            Me.columnTelephone = MyBase.Columns("Telephone")
            Me.columnBeginDate = MyBase.Columns("BeginDate")
            Me.columnEndDate = MyBase.Columns("EndDate")
            Me.columnDocID = MyBase.Columns("DocID")
            Me.columnSalesTax = MyBase.Columns("SalesTax")
            Me.columnRegistrationNo = MyBase.Columns("RegistrationNo")
            Me.columnPrintUAN = MyBase.Columns("PrintUAN")
            Me.columnCreditPolicy = MyBase.Columns("CreditPolicy")
            Me.columnStockTakingDate = MyBase.Columns("StockTakingDate")
            Me.columnOHSComments = MyBase.Columns("OHSComments")
            Me.columnDefaultDisc = MyBase.Columns("DefaultDisc")
            Me.columnNewDocID = MyBase.Columns("NewDocID")
            Me.columnAllowNegative = MyBase.Columns("AllowNegative")
            Me.columnSaveBillMessage = MyBase.Columns("SaveBillMessage")
            Me.columnDefaultCustID = MyBase.Columns("DefaultCustID")
            Me.columnCustPrefix = MyBase.Columns("CustPrefix")
            Me.columnCustErr = MyBase.Columns("CustErr")
            Me.columnHeader1 = MyBase.Columns("Header1")
            Me.columnHeader2 = MyBase.Columns("Header2")
            Me.columnHeader3 = MyBase.Columns("Header3")
            Me.columnHeader4 = MyBase.Columns("Header4")
            Me.columnHeader5 = MyBase.Columns("Header5")
            Me.columnHeader6 = MyBase.Columns("Header6")
            Me.columnHeader7 = MyBase.Columns("Header7")
            Me.columnHeader8 = MyBase.Columns("Header8")
            Me.columnFooter1 = MyBase.Columns("Footer1")
            Me.columnFooter2 = MyBase.Columns("Footer2")
            Me.columnFooter3 = MyBase.Columns("Footer3")
            Me.columnFooter4 = MyBase.Columns("Footer4")
            Me.columnFooter5 = MyBase.Columns("Footer5")
            Me.columnFooter6 = MyBase.Columns("Footer6")
            Me.columnFooter7 = MyBase.Columns("Footer7")
            Me.columnFooter8 = MyBase.Columns("Footer8")
            Me.columnurl = MyBase.Columns("url")
            Me.columnidays = MyBase.Columns("idays")
            Me.columnHeaderText = MyBase.Columns("HeaderText")
            Me.columnFooterText = MyBase.Columns("FooterText")
            Me.columnTSCPrinter = MyBase.Columns("TSCPrinter")
            Me.columnFBRPOSCode = MyBase.Columns("FBRPOSCode")
            Me.columnFBRPOSId = MyBase.Columns("FBRPOSId")
            Me.columnFBR = MyBase.Columns("FBR")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnBranchID = New Global.System.Data.DataColumn("BranchID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchID)
            Me.columnBranchName = New Global.System.Data.DataColumn("BranchName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchName)
            Me.columnLOCATION = New Global.System.Data.DataColumn("LOCATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOCATION)
            Me.columnTelephone = New Global.System.Data.DataColumn("Telephone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelephone)
            Me.columnBeginDate = New Global.System.Data.DataColumn("BeginDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBeginDate)
            Me.columnEndDate = New Global.System.Data.DataColumn("EndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndDate)
            Me.columnDocID = New Global.System.Data.DataColumn("DocID", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocID)
            Me.columnSalesTax = New Global.System.Data.DataColumn("SalesTax", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesTax)
            Me.columnRegistrationNo = New Global.System.Data.DataColumn("RegistrationNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegistrationNo)
            Me.columnPrintUAN = New Global.System.Data.DataColumn("PrintUAN", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrintUAN)
            Me.columnCreditPolicy = New Global.System.Data.DataColumn("CreditPolicy", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditPolicy)
            Me.columnStockTakingDate = New Global.System.Data.DataColumn("StockTakingDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStockTakingDate)
            Me.columnOHSComments = New Global.System.Data.DataColumn("OHSComments", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOHSComments)
            Me.columnDefaultDisc = New Global.System.Data.DataColumn("DefaultDisc", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefaultDisc)
            Me.columnNewDocID = New Global.System.Data.DataColumn("NewDocID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewDocID)
            Me.columnAllowNegative = New Global.System.Data.DataColumn("AllowNegative", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAllowNegative)
            Me.columnSaveBillMessage = New Global.System.Data.DataColumn("SaveBillMessage", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaveBillMessage)
            Me.columnDefaultCustID = New Global.System.Data.DataColumn("DefaultCustID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefaultCustID)
            Me.columnCustPrefix = New Global.System.Data.DataColumn("CustPrefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustPrefix)
            Me.columnCustErr = New Global.System.Data.DataColumn("CustErr", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustErr)
            Me.columnHeader1 = New Global.System.Data.DataColumn("Header1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeader1)
            Me.columnHeader2 = New Global.System.Data.DataColumn("Header2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeader2)
            Me.columnHeader3 = New Global.System.Data.DataColumn("Header3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeader3)
            Me.columnHeader4 = New Global.System.Data.DataColumn("Header4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeader4)
            Me.columnHeader5 = New Global.System.Data.DataColumn("Header5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeader5)
            Me.columnHeader6 = New Global.System.Data.DataColumn("Header6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeader6)
            Me.columnHeader7 = New Global.System.Data.DataColumn("Header7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeader7)
            Me.columnHeader8 = New Global.System.Data.DataColumn("Header8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeader8)
            Me.columnFooter1 = New Global.System.Data.DataColumn("Footer1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooter1)
            Me.columnFooter2 = New Global.System.Data.DataColumn("Footer2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooter2)
            Me.columnFooter3 = New Global.System.Data.DataColumn("Footer3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooter3)
            Me.columnFooter4 = New Global.System.Data.DataColumn("Footer4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooter4)
            Me.columnFooter5 = New Global.System.Data.DataColumn("Footer5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooter5)
            Me.columnFooter6 = New Global.System.Data.DataColumn("Footer6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooter6)
            Me.columnFooter7 = New Global.System.Data.DataColumn("Footer7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooter7)
            Me.columnFooter8 = New Global.System.Data.DataColumn("Footer8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooter8)
            Me.columnurl = New Global.System.Data.DataColumn("url", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnurl)
            Me.columnidays = New Global.System.Data.DataColumn("idays", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidays)
            Me.columnHeaderText = New Global.System.Data.DataColumn("HeaderText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeaderText)
            Me.columnFooterText = New Global.System.Data.DataColumn("FooterText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooterText)
            Me.columnTSCPrinter = New Global.System.Data.DataColumn("TSCPrinter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTSCPrinter)
            Me.columnFBRPOSCode = New Global.System.Data.DataColumn("FBRPOSCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBRPOSCode)
            Me.columnFBRPOSId = New Global.System.Data.DataColumn("FBRPOSId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBRPOSId)
            Me.columnFBR = New Global.System.Data.DataColumn("FBR", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBR)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnBranchID.MaxLength = 4
            Me.columnBranchName.MaxLength = 50
            Me.columnLOCATION.MaxLength = 50
            Me.columnTelephone.MaxLength = 50
            Me.columnRegistrationNo.MaxLength = 30
            Me.columnDefaultCustID.MaxLength = 20
            Me.columnCustPrefix.MaxLength = 3
            Me.columnHeader1.MaxLength = 40
            Me.columnHeader2.MaxLength = 40
            Me.columnHeader3.MaxLength = 40
            Me.columnHeader4.MaxLength = 40
            Me.columnHeader5.MaxLength = 40
            Me.columnHeader6.MaxLength = 40
            Me.columnHeader7.MaxLength = 40
            Me.columnHeader8.MaxLength = 40
            Me.columnFooter1.MaxLength = 40
            Me.columnFooter2.MaxLength = 40
            Me.columnFooter3.MaxLength = 40
            Me.columnFooter4.MaxLength = 40
            Me.columnFooter5.MaxLength = 40
            Me.columnFooter6.MaxLength = 40
            Me.columnFooter7.MaxLength = 40
            Me.columnFooter8.MaxLength = 40
            Me.columnurl.MaxLength = 200
            Me.columnHeaderText.MaxLength = 2147483647
            Me.columnFooterText.MaxLength = 2147483647
            Me.columnTSCPrinter.MaxLength = 200
            Me.columnFBRPOSCode.MaxLength = 50
            Me.columnFBRPOSId.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewSetupRow() As SetupRow
            Return CType(Me.NewRow,SetupRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SetupRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SetupRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SetupRowChangedEvent) Is Nothing) Then
                RaiseEvent SetupRowChanged(Me, New SetupRowChangeEvent(CType(e.Row,SetupRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SetupRowChangingEvent) Is Nothing) Then
                RaiseEvent SetupRowChanging(Me, New SetupRowChangeEvent(CType(e.Row,SetupRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SetupRowDeletedEvent) Is Nothing) Then
                RaiseEvent SetupRowDeleted(Me, New SetupRowChangeEvent(CType(e.Row,SetupRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SetupRowDeletingEvent) Is Nothing) Then
                RaiseEvent SetupRowDeleting(Me, New SetupRowChangeEvent(CType(e.Row,SetupRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveSetupRow(ByVal row As SetupRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsTest = New dsTest()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SetupDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DTaxDataTable
        Inherits Global.System.Data.TypedTableBase(Of DTaxRow)
        
        Private columnDocId As Global.System.Data.DataColumn
        
        Private columnDocDate As Global.System.Data.DataColumn
        
        Private columnStax As Global.System.Data.DataColumn
        
        Private columnFBR_InvoiceNo As Global.System.Data.DataColumn
        
        Private columntotalAmt As Global.System.Data.DataColumn
        
        Private columnNAmt As Global.System.Data.DataColumn
        
        Private columndisc As Global.System.Data.DataColumn
        
        Private columndisctax As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DTaxRowChanging As DTaxRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DTaxRowChanged As DTaxRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DTaxRowDeleting As DTaxRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DTaxRowDeleted As DTaxRowChangeEventHandler
        
    End Class
    
End Class
