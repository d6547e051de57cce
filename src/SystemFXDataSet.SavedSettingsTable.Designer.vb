Option Strict Off
Option Explicit On

Partial Public Class SystemFXDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SavedSettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of SavedSettingsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MA2ColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMA2Color
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZigZagColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZigZagColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LineColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLineColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LineThickColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLineThick
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MainLineColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainLineColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Trend1LineColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrend1LineColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Trend1LineThickColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrend1LineThick
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Trend2LineColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrend2LineColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Trend2LineThickColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrend2LineThick
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LineTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLineType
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
        Public ReadOnly Property PeriodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPeriod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Trend1DrawModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrend1DrawMode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Trend2DrawModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrend2DrawMode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DrawingToolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDrawingTool
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Trend1DrawArcsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrend1DrawArcs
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SavedSettingsRow
            Get
                Return CType(Me.Rows(index),SavedSettingsRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSavedSettingsRow(ByVal row As SavedSettingsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSavedSettingsRow( _
                    ByVal Desc As String,  _
                    ByVal RecKey As String,  _
                    ByVal Style As Short,  _
                    ByVal Wide As Boolean,  _
                    ByVal High As Boolean,  _
                    ByVal MA1 As Short,  _
                    ByVal MA2 As Short,  _
                    ByVal ZigZag As Short,  _
                    ByVal ZigZagVisible As Boolean,  _
                    ByVal MA1Color As String,  _
                    ByVal MA2Color As String,  _
                    ByVal ZigZagColor As String,  _
                    ByVal LineColor As String,  _
                    ByVal LineThick As Boolean,  _
                    ByVal MainLineColor As String,  _
                    ByVal Trend1LineColor As String,  _
                    ByVal Trend1LineThick As Boolean,  _
                    ByVal Trend2LineColor As String,  _
                    ByVal Trend2LineThick As Boolean,  _
                    ByVal LineType As Single,  _
                    ByVal Progressive As Boolean,  _
                    ByVal DecimalPlaces As Short,  _
                    ByVal Coordinates As Boolean,  _
                    ByVal Period As Single,  _
                    ByVal Trend1DrawMode As Single,  _
                    ByVal Trend2DrawMode As Single,  _
                    ByVal DrawingTool As Single,  _
                    ByVal Trend1DrawArcs As Boolean,  _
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
                    ByVal VolMA As Short) As SavedSettingsRow
            Dim rowSavedSettingsRow As SavedSettingsRow = CType(Me.NewRow,SavedSettingsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Desc, RecKey, Style, Wide, High, MA1, MA2, ZigZag, ZigZagVisible, MA1Color, MA2Color, ZigZagColor, LineColor, LineThick, MainLineColor, Trend1LineColor, Trend1LineThick, Trend2LineColor, Trend2LineThick, LineType, Progressive, DecimalPlaces, Coordinates, Period, Trend1DrawMode, Trend2DrawMode, DrawingTool, Trend1DrawArcs, ShowPivotPoints, ShowClusters, DateCol, OpenCol, HighCol, LowCol, CloseCol, TimeCol, PPCol, R1Col, R2Col, R3Col, S1Col, S2Col, S3Col, VolMA}
            rowSavedSettingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSavedSettingsRow)
            Return rowSavedSettingsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByRecID(ByVal RecID As Integer) As SavedSettingsRow
            Return CType(Me.Rows.Find(New Object() {RecID}),SavedSettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SavedSettingsDataTable = CType(MyBase.Clone,SavedSettingsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SavedSettingsDataTable()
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
            Me.columnMA2Color = MyBase.Columns("MA2Color")
            Me.columnZigZagColor = MyBase.Columns("ZigZagColor")
            Me.columnLineColor = MyBase.Columns("LineColor")
            Me.columnLineThick = MyBase.Columns("LineThick")
            Me.columnMainLineColor = MyBase.Columns("MainLineColor")
            Me.columnTrend1LineColor = MyBase.Columns("Trend1LineColor")
            Me.columnTrend1LineThick = MyBase.Columns("Trend1LineThick")
            Me.columnTrend2LineColor = MyBase.Columns("Trend2LineColor")
            Me.columnTrend2LineThick = MyBase.Columns("Trend2LineThick")
            Me.columnLineType = MyBase.Columns("LineType")
            Me.columnProgressive = MyBase.Columns("Progressive")
            Me.columnDecimalPlaces = MyBase.Columns("DecimalPlaces")
            Me.columnCoordinates = MyBase.Columns("Coordinates")
            Me.columnPeriod = MyBase.Columns("Period")
            Me.columnTrend1DrawMode = MyBase.Columns("Trend1DrawMode")
            Me.columnTrend2DrawMode = MyBase.Columns("Trend2DrawMode")
            Me.columnDrawingTool = MyBase.Columns("DrawingTool")
            Me.columnTrend1DrawArcs = MyBase.Columns("Trend1DrawArcs")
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
            Me.columnVolMA = MyBase.Columns("VolMA")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnRecID = New Global.System.Data.DataColumn("RecID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecID)
            Me.columnDesc = New Global.System.Data.DataColumn("Desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesc)
            Me.columnRecKey = New Global.System.Data.DataColumn("RecKey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecKey)
            Me.columnStyle = New Global.System.Data.DataColumn("Style", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStyle)
            Me.columnWide = New Global.System.Data.DataColumn("Wide", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWide)
            Me.columnHigh = New Global.System.Data.DataColumn("High", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh)
            Me.columnMA1 = New Global.System.Data.DataColumn("MA1", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMA1)
            Me.columnMA2 = New Global.System.Data.DataColumn("MA2", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMA2)
            Me.columnZigZag = New Global.System.Data.DataColumn("ZigZag", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZigZag)
            Me.columnZigZagVisible = New Global.System.Data.DataColumn("ZigZagVisible", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZigZagVisible)
            Me.columnMA1Color = New Global.System.Data.DataColumn("MA1Color", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMA1Color)
            Me.columnMA2Color = New Global.System.Data.DataColumn("MA2Color", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMA2Color)
            Me.columnZigZagColor = New Global.System.Data.DataColumn("ZigZagColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZigZagColor)
            Me.columnLineColor = New Global.System.Data.DataColumn("LineColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLineColor)
            Me.columnLineThick = New Global.System.Data.DataColumn("LineThick", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLineThick)
            Me.columnMainLineColor = New Global.System.Data.DataColumn("MainLineColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainLineColor)
            Me.columnTrend1LineColor = New Global.System.Data.DataColumn("Trend1LineColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrend1LineColor)
            Me.columnTrend1LineThick = New Global.System.Data.DataColumn("Trend1LineThick", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrend1LineThick)
            Me.columnTrend2LineColor = New Global.System.Data.DataColumn("Trend2LineColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrend2LineColor)
            Me.columnTrend2LineThick = New Global.System.Data.DataColumn("Trend2LineThick", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrend2LineThick)
            Me.columnLineType = New Global.System.Data.DataColumn("LineType", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLineType)
            Me.columnProgressive = New Global.System.Data.DataColumn("Progressive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProgressive)
            Me.columnDecimalPlaces = New Global.System.Data.DataColumn("DecimalPlaces", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecimalPlaces)
            Me.columnCoordinates = New Global.System.Data.DataColumn("Coordinates", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoordinates)
            Me.columnPeriod = New Global.System.Data.DataColumn("Period", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriod)
            Me.columnTrend1DrawMode = New Global.System.Data.DataColumn("Trend1DrawMode", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrend1DrawMode)
            Me.columnTrend2DrawMode = New Global.System.Data.DataColumn("Trend2DrawMode", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrend2DrawMode)
            Me.columnDrawingTool = New Global.System.Data.DataColumn("DrawingTool", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDrawingTool)
            Me.columnTrend1DrawArcs = New Global.System.Data.DataColumn("Trend1DrawArcs", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrend1DrawArcs)
            Me.columnShowPivotPoints = New Global.System.Data.DataColumn("ShowPivotPoints", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowPivotPoints)
            Me.columnShowClusters = New Global.System.Data.DataColumn("ShowClusters", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowClusters)
            Me.columnDateCol = New Global.System.Data.DataColumn("DateCol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCol)
            Me.columnOpenCol = New Global.System.Data.DataColumn("OpenCol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpenCol)
            Me.columnHighCol = New Global.System.Data.DataColumn("HighCol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHighCol)
            Me.columnLowCol = New Global.System.Data.DataColumn("LowCol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLowCol)
            Me.columnCloseCol = New Global.System.Data.DataColumn("CloseCol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCloseCol)
            Me.columnTimeCol = New Global.System.Data.DataColumn("TimeCol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeCol)
            Me.columnPPCol = New Global.System.Data.DataColumn("PPCol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPPCol)
            Me.columnR1Col = New Global.System.Data.DataColumn("R1Col", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR1Col)
            Me.columnR2Col = New Global.System.Data.DataColumn("R2Col", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR2Col)
            Me.columnR3Col = New Global.System.Data.DataColumn("R3Col", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR3Col)
            Me.columnS1Col = New Global.System.Data.DataColumn("S1Col", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1Col)
            Me.columnS2Col = New Global.System.Data.DataColumn("S2Col", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2Col)
            Me.columnS3Col = New Global.System.Data.DataColumn("S3Col", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS3Col)
            Me.columnVolMA = New Global.System.Data.DataColumn("VolMA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVolMA)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnRecID}, true))
            Me.columnRecID.AutoIncrement = true
            Me.columnRecID.AllowDBNull = false
            Me.columnRecID.Unique = true
            Me.columnDesc.MaxLength = 50
            Me.columnRecKey.MaxLength = 255
            Me.columnMA1Color.MaxLength = 50
            Me.columnMA2Color.MaxLength = 50
            Me.columnZigZagColor.MaxLength = 50
            Me.columnLineColor.MaxLength = 50
            Me.columnMainLineColor.MaxLength = 50
            Me.columnTrend1LineColor.MaxLength = 50
            Me.columnTrend2LineColor.MaxLength = 50
            Me.columnDateCol.MaxLength = 50
            Me.columnOpenCol.MaxLength = 50
            Me.columnHighCol.MaxLength = 50
            Me.columnLowCol.MaxLength = 50
            Me.columnCloseCol.MaxLength = 50
            Me.columnTimeCol.MaxLength = 50
            Me.columnPPCol.MaxLength = 50
            Me.columnR1Col.MaxLength = 50
            Me.columnR2Col.MaxLength = 50
            Me.columnR3Col.MaxLength = 50
            Me.columnS1Col.MaxLength = 50
            Me.columnS2Col.MaxLength = 50
            Me.columnS3Col.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSavedSettingsRow() As SavedSettingsRow
            Return CType(Me.NewRow,SavedSettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SavedSettingsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SavedSettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SavedSettingsRowChanged(Me, New SavedSettingsRowChangeEvent(CType(e.Row,SavedSettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SavedSettingsRowChanging(Me, New SavedSettingsRowChangeEvent(CType(e.Row,SavedSettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SavedSettingsRowDeleted(Me, New SavedSettingsRowChangeEvent(CType(e.Row,SavedSettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SavedSettingsRowDeleting(Me, New SavedSettingsRowChangeEvent(CType(e.Row,SavedSettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSavedSettingsRow(ByVal row As SavedSettingsRow)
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
            attribute2.FixedValue = "SavedSettingsDataTable"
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
    
End Class
