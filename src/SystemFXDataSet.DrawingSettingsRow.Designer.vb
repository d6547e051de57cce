Option Strict Off
Option Explicit On

Partial Public Class SystemFXDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ChartStylesRow
        Inherits Global.System.Data.DataRow
        
        Private tableChartStyles As ChartStylesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableChartStyles = CType(Me.Table,ChartStylesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableChartStyles.RecIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecID' in table 'ChartStyles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChartStyles.RecIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StyleDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableChartStyles.StyleDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StyleDesc' in table 'ChartStyles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChartStyles.StyleDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SettingsRow() As SettingsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Settings_ChartStyles")),SettingsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Settings_ChartStyles"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecIDNull() As Boolean
            Return Me.IsNull(Me.tableChartStyles.RecIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecIDNull()
            Me(Me.tableChartStyles.RecIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStyleDescNull() As Boolean
            Return Me.IsNull(Me.tableChartStyles.StyleDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStyleDescNull()
            Me(Me.tableChartStyles.StyleDescColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DrawingSettingsRow
        Inherits Global.System.Data.DataRow
        
        Private tableDrawingSettings As DrawingSettingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDrawingSettings = CType(Me.Table,DrawingSettingsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecID() As Integer
            Get
                Return CType(Me(Me.tableDrawingSettings.RecIDColumn),Integer)
            End Get
            Set
                Me(Me.tableDrawingSettings.RecIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LineColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.LineColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LineColor' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.LineColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LineThick() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.LineThickColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LineThick' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.LineThickColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend1LineColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.Trend1LineColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend1LineColor' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.Trend1LineColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend1LineThick() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.Trend1LineThickColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend1LineThick' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.Trend1LineThickColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend2LineColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.Trend2LineColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend2LineColor' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.Trend2LineColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend2LineThick() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.Trend2LineThickColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend2LineThick' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.Trend2LineThickColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LineType() As Single
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.LineTypeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LineType' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.LineTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend1DrawMode() As Single
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.Trend1DrawModeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend1DrawMode' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.Trend1DrawModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend2DrawMode() As Single
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.Trend2DrawModeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend2DrawMode' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.Trend2DrawModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DrawingTool() As Single
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.DrawingToolColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DrawingTool' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.DrawingToolColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend1DrawArcs() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.Trend1DrawArcsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend1DrawArcs' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.Trend1DrawArcsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastTicker() As Single
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.LastTickerColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastTicker' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.LastTickerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property curSetting() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDrawingSettings.curSettingColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'curSetting' in table 'DrawingSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDrawingSettings.curSettingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLineColorNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.LineColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLineColorNull()
            Me(Me.tableDrawingSettings.LineColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLineThickNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.LineThickColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLineThickNull()
            Me(Me.tableDrawingSettings.LineThickColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTrend1LineColorNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.Trend1LineColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTrend1LineColorNull()
            Me(Me.tableDrawingSettings.Trend1LineColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTrend1LineThickNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.Trend1LineThickColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTrend1LineThickNull()
            Me(Me.tableDrawingSettings.Trend1LineThickColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTrend2LineColorNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.Trend2LineColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTrend2LineColorNull()
            Me(Me.tableDrawingSettings.Trend2LineColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTrend2LineThickNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.Trend2LineThickColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTrend2LineThickNull()
            Me(Me.tableDrawingSettings.Trend2LineThickColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLineTypeNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.LineTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLineTypeNull()
            Me(Me.tableDrawingSettings.LineTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTrend1DrawModeNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.Trend1DrawModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTrend1DrawModeNull()
            Me(Me.tableDrawingSettings.Trend1DrawModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTrend2DrawModeNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.Trend2DrawModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTrend2DrawModeNull()
            Me(Me.tableDrawingSettings.Trend2DrawModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDrawingToolNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.DrawingToolColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDrawingToolNull()
            Me(Me.tableDrawingSettings.DrawingToolColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTrend1DrawArcsNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.Trend1DrawArcsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTrend1DrawArcsNull()
            Me(Me.tableDrawingSettings.Trend1DrawArcsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastTickerNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.LastTickerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastTickerNull()
            Me(Me.tableDrawingSettings.LastTickerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscurSettingNull() As Boolean
            Return Me.IsNull(Me.tableDrawingSettings.curSettingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcurSettingNull()
            Me(Me.tableDrawingSettings.curSettingColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FXHistoryRow
        Inherits Global.System.Data.DataRow
        
        Private tableFXHistory As FXHistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFXHistory = CType(Me.Table,FXHistoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableFXHistory.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableFXHistory.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TickerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.TickerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TickerID' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.TickerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As String
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Time() As String
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.TimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Time' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.TimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Open() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.OpenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Open' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.OpenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property High() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.HighColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'High' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.HighColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Low() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.LowColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Low' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.LowColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property [Close]() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.CloseColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Close' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.CloseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.R1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R1' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.R2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R2' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.R3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R3' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.R3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.PPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PP' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.PPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property S1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.S1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S1' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.S1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property S2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.S2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.S2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property S3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFXHistory.S3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3' in table 'FXHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFXHistory.S3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTickerIDNull() As Boolean
            Return Me.IsNull(Me.tableFXHistory.TickerIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTickerIDNull()
            Me(Me.tableFXHistory.TickerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_DateNull() As Boolean
            Return Me.IsNull(Me.tableFXHistory.DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_DateNull()
            Me(Me.tableFXHistory.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeNull() As Boolean
            Return Me.IsNull(Me.tableFXHistory.TimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeNull()
            Me(Me.tableFXHistory.TimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOpenNull() As Boolean
            Return Me.IsNull(Me.tableFXHistory.OpenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOpenNull()
            Me(Me.tableFXHistory.OpenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHighNull() As Boolean
            Return Me.IsNull(Me.tableFXHistory.HighColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHighNull()
            Me(Me.tableFXHistory.HighColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLowNull() As Boolean
            Return Me.IsNull(Me.tableFXHistory.LowColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLowNull()
            Me(Me.tableFXHistory.LowColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCloseNull() As Boolean
            Return Me.IsNull(Me.tableFXHistory.CloseColumn)
        End Function
        
    End Class
    
End Class
