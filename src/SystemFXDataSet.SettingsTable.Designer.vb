Option Strict Off
Option Explicit On

Partial Public Class SystemFXDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HistoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of HistoryRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.HistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent HistoryRowChanging(Me, New HistoryRowChangeEvent(CType(e.Row,HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.HistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent HistoryRowDeleted(Me, New HistoryRowChangeEvent(CType(e.Row,HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.HistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent HistoryRowDeleting(Me, New HistoryRowChangeEvent(CType(e.Row,HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveHistoryRow(ByVal row As HistoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As SystemFXDataSet = New SystemFXDataSet()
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
            attribute2.FixedValue = "HistoryDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of SettingsRow)
        
        Private columnRecID As Global.System.Data.DataColumn
        
        Private columnDesc As Global.System.Data.DataColumn
        
        Private columnRecKey As Global.System.Data.DataColumn
        
        Private columnStyle As Global.System.Data.DataColumn
        
        Private columnWide As Global.System.Data.DataColumn
        
        Private columnHigh As Global.System.Data.DataColumn
        
        Private columnMA1 As Global.System.Data.DataColumn
        
        Private columnMA2 As Global.System.Data.DataColumn
        
        Private columnZigZag As Global.System.Data.DataColumn
        
        Private columnZigZagVisible As Global.System.Data.DataColumn
        
        Private columnMA1Color As Global.System.Data.DataColumn
        
        Private columnMA1Visible As Global.System.Data.DataColumn
        
        Private columnMA2Color As Global.System.Data.DataColumn
        
        Private columnMA2Visible As Global.System.Data.DataColumn
        
        Private columnZigZagColor As Global.System.Data.DataColumn
        
        Private columnMainLineColor As Global.System.Data.DataColumn
        
        Private columnProgressive As Global.System.Data.DataColumn
        
        Private columnDecimalPlaces As Global.System.Data.DataColumn
        
        Private columnCoordinates As Global.System.Data.DataColumn
        
        Private columnShowPivotPoints As Global.System.Data.DataColumn
        
        Private columnShowClusters As Global.System.Data.DataColumn
        
        Private columnDateCol As Global.System.Data.DataColumn
        
        Private columnOpenCol As Global.System.Data.DataColumn
        
        Private columnHighCol As Global.System.Data.DataColumn
        
        Private columnLowCol As Global.System.Data.DataColumn
        
        Private columnCloseCol As Global.System.Data.DataColumn
        
        Private columnTimeCol As Global.System.Data.DataColumn
        
        Private columnPPCol As Global.System.Data.DataColumn
        
        Private columnR1Col As Global.System.Data.DataColumn
        
        Private columnR2Col As Global.System.Data.DataColumn
        
        Private columnR3Col As Global.System.Data.DataColumn
        
        Private columnS1Col As Global.System.Data.DataColumn
        
        Private columnS2Col As Global.System.Data.DataColumn
        
        Private columnS3Col As Global.System.Data.DataColumn
        
        Private columnShowVolume As Global.System.Data.DataColumn
        
        Private columnVolMA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Settings"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecKey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WideColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWide
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HighColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHigh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MA1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMA1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MA2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMA2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZigZagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZigZag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZigZagVisibleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZigZagVisible
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MA1ColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMA1Color
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MA1VisibleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMA1Visible
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MA2ColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMA2Color
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MA2VisibleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMA2Visible
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZigZagColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZigZagColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MainLineColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainLineColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProgressiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProgressive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DecimalPlacesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDecimalPlaces
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CoordinatesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoordinates
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShowPivotPointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowPivotPoints
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShowClustersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowClusters
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OpenColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpenCol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HighColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHighCol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LowColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLowCol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CloseColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCloseCol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TimeColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTimeCol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PPColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPPCol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R1ColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR1Col
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R2ColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR2Col
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R3ColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR3Col
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property S1ColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnS1Col
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property S2ColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnS2Col
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property S3ColColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnS3Col
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShowVolumeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowVolume
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VolMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVolMA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SettingsRow
            Get
                Return CType(Me.Rows(index),SettingsRow)
            End Get
        End Property
        
        Public Event SettingsRowChanging As SettingsRowChangeEventHandler
        
        Public Event SettingsRowChanged As SettingsRowChangeEventHandler
        
        Public Event SettingsRowDeleting As SettingsRowChangeEventHandler
        
        Public Event SettingsRowDeleted As SettingsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSettingsRow(ByVal row As SettingsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSettingsRow( _
                    ByVal Desc As String,  _
                    ByVal RecKey As String,  _
                    ByVal Style As Integer,  _
                    ByVal Wide As Boolean,  _
                    ByVal High As Boolean,  _
                    ByVal MA1 As Short,  _
                    ByVal MA2 As Short,  _
                    ByVal ZigZag As Double,  _
                    ByVal ZigZagVisible As Boolean,  _
                    ByVal MA1Color As String,  _
                    ByVal MA1Visible As Boolean,  _
                    ByVal MA2Color As String,  _
                    ByVal MA2Visible As Boolean,  _
                    ByVal ZigZagColor As String,  _
                    ByVal MainLineColor As String,  _
                    ByVal Progressive As Boolean,  _
                    ByVal DecimalPlaces As Short,  _
                    ByVal Coordinates As Boolean,  _
                    ByVal ShowPivotPoints As Boolean,  _
                    ByVal ShowClusters As Boolean,  _
                    ByVal DateCol As String,  _
                    ByVal OpenCol As String,  _
                    ByVal HighCol As String,  _
                    ByVal LowCol As String,  _
                    ByVal CloseCol As String,  _
                    ByVal TimeCol As String,  _
                    ByVal PPCol As String,  _
                    ByVal R1Col As String,  _
                    ByVal R2Col As String,  _
                    ByVal R3Col As String,  _
                    ByVal S1Col As String,  _
                    ByVal S2Col As String,  _
                    ByVal S3Col As String,  _
                    ByVal ShowVolume As Boolean,  _
                    ByVal VolMA As Short) As SettingsRow
            Dim rowSettingsRow As SettingsRow = CType(Me.NewRow,SettingsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Desc, RecKey, Style, Wide, High, MA1, MA2, ZigZag, ZigZagVisible, MA1Color, MA1Visible, MA2Color, MA2Visible, ZigZagColor, MainLineColor, Progressive, DecimalPlaces, Coordinates, ShowPivotPoints, ShowClusters, DateCol, OpenCol, HighCol, LowCol, CloseCol, TimeCol, PPCol, R1Col, R2Col, R3Col, S1Col, S2Col, S3Col, ShowVolume, VolMA}
            rowSettingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSettingsRow)
            Return rowSettingsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByRecID(ByVal RecID As Integer) As SettingsRow
            Return CType(Me.Rows.Find(New Object() {RecID}),SettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SettingsDataTable = CType(MyBase.Clone,SettingsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SettingsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnRecID = MyBase.Columns("RecID")
            Me.columnDesc = MyBase.Columns("Desc")
            Me.columnRecKey = MyBase.Columns("RecKey")
            Me.columnStyle = MyBase.Columns("Style")
            Me.columnWide = MyBase.Columns("Wide")
            Me.columnHigh = MyBase.Columns("High")
            Me.columnMA1 = MyBase.Columns("MA1")
            Me.columnMA2 = MyBase.Columns("MA2")
            Me.columnZigZag = MyBase.Columns("ZigZag")
            Me.columnZigZagVisible = MyBase.Columns("ZigZagVisible")
            Me.columnMA1Color = MyBase.Columns("MA1Color")
            Me.columnMA1Visible = MyBase.Columns("MA1Visible")
            Me.columnMA2Color = MyBase.Columns("MA2Color")
            Me.columnMA2Visible = MyBase.Columns("MA2Visible")
            Me.columnZigZagColor = MyBase.Columns("ZigZagColor")
            Me.columnMainLineColor = MyBase.Columns("MainLineColor")
            Me.columnProgressive = MyBase.Columns("Progressive")
            Me.columnDecimalPlaces = MyBase.Columns("DecimalPlaces")
            Me.columnCoordinates = MyBase.Columns("Coordinates")
            Me.columnShowPivotPoints = MyBase.Columns("ShowPivotPoints")
            Me.columnShowClusters = MyBase.Columns("ShowClusters")
            Me.columnDateCol = MyBase.Columns("DateCol")
            Me.columnOpenCol = MyBase.Columns("OpenCol")
            Me.columnHighCol = MyBase.Columns("HighCol")
            Me.columnLowCol = MyBase.Columns("LowCol")
            Me.columnCloseCol = MyBase.Columns("CloseCol")
            Me.columnTimeCol = MyBase.Columns("TimeCol")
            Me.columnPPCol = MyBase.Columns("PPCol")
            Me.columnR1Col = MyBase.Columns("R1Col")
            Me.columnR2Col = MyBase.Columns("R2Col")
            Me.columnR3Col = MyBase.Columns("R3Col")
            Me.columnS1Col = MyBase.Columns("S1Col")
            Me.columnS2Col = MyBase.Columns("S2Col")
            Me.columnS3Col = MyBase.Columns("S3Col")
            Me.columnShowVolume = MyBase.Columns("ShowVolume")
            Me.columnVolMA = MyBase.Columns("VolMA")
        End Sub
        
    End Class
    
End Class
