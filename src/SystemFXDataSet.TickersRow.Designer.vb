Option Strict Off
Option Explicit On

Partial Public Class SystemFXDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TickersRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastTradeDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableTickers.LastTradeDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastTradeDate' in table 'Tickers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickers.LastTradeDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastTradeTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableTickers.LastTradeTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastTradeTime' in table 'Tickers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickers.LastTradeTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Change() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTickers.ChangeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Change' in table 'Tickers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickers.ChangeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastOpen() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTickers.LastOpenColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastOpen' in table 'Tickers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickers.LastOpenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastHigh() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTickers.LastHighColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastHigh' in table 'Tickers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickers.LastHighColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastLow() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTickers.LastLowColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastLow' in table 'Tickers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickers.LastLowColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Period() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTickers.PeriodColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Period' in table 'Tickers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickers.PeriodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastVolume() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTickers.LastVolumeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastVolume' in table 'Tickers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickers.LastVolumeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSymbolNull() As Boolean
            Return Me.IsNull(Me.tableTickers.SymbolColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSymbolNull()
            Me(Me.tableTickers.SymbolColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRangeNull() As Boolean
            Return Me.IsNull(Me.tableTickers.RangeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRangeNull()
            Me(Me.tableTickers.RangeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescNull() As Boolean
            Return Me.IsNull(Me.tableTickers.DescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescNull()
            Me(Me.tableTickers.DescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastTradeNull() As Boolean
            Return Me.IsNull(Me.tableTickers.LastTradeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastTradeNull()
            Me(Me.tableTickers.LastTradeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastTradeDateNull() As Boolean
            Return Me.IsNull(Me.tableTickers.LastTradeDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastTradeDateNull()
            Me(Me.tableTickers.LastTradeDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastTradeTimeNull() As Boolean
            Return Me.IsNull(Me.tableTickers.LastTradeTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastTradeTimeNull()
            Me(Me.tableTickers.LastTradeTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChangeNull() As Boolean
            Return Me.IsNull(Me.tableTickers.ChangeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChangeNull()
            Me(Me.tableTickers.ChangeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastOpenNull() As Boolean
            Return Me.IsNull(Me.tableTickers.LastOpenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastOpenNull()
            Me(Me.tableTickers.LastOpenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastHighNull() As Boolean
            Return Me.IsNull(Me.tableTickers.LastHighColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastHighNull()
            Me(Me.tableTickers.LastHighColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastLowNull() As Boolean
            Return Me.IsNull(Me.tableTickers.LastLowColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastLowNull()
            Me(Me.tableTickers.LastLowColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPeriodNull() As Boolean
            Return Me.IsNull(Me.tableTickers.PeriodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPeriodNull()
            Me(Me.tableTickers.PeriodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastVolumeNull() As Boolean
            Return Me.IsNull(Me.tableTickers.LastVolumeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastVolumeNull()
            Me(Me.tableTickers.LastVolumeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SavedSettingsRow
        Inherits Global.System.Data.DataRow
        
        Private tableSavedSettings As SavedSettingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSavedSettings = CType(Me.Table,SavedSettingsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecID() As Integer
            Get
                Return CType(Me(Me.tableSavedSettings.RecIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSavedSettings.RecIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.DescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Desc' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.DescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecKey() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.RecKeyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecKey' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.RecKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style() As Short
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.StyleColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Style' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.StyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Wide() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.WideColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Wide' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.WideColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property High() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.HighColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'High' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.HighColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MA1() As Short
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.MA1Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MA1' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.MA1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MA2() As Short
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.MA2Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MA2' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.MA2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZigZag() As Short
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.ZigZagColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZigZag' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.ZigZagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZigZagVisible() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.ZigZagVisibleColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZigZagVisible' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.ZigZagVisibleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MA1Color() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.MA1ColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MA1Color' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.MA1ColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MA2Color() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.MA2ColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MA2Color' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.MA2ColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZigZagColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.ZigZagColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZigZagColor' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.ZigZagColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LineColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.LineColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LineColor' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.LineColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LineThick() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.LineThickColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LineThick' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.LineThickColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MainLineColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.MainLineColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainLineColor' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.MainLineColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend1LineColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.Trend1LineColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend1LineColor' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.Trend1LineColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend1LineThick() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.Trend1LineThickColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend1LineThick' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.Trend1LineThickColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend2LineColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.Trend2LineColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend2LineColor' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.Trend2LineColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend2LineThick() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.Trend2LineThickColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend2LineThick' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.Trend2LineThickColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LineType() As Single
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.LineTypeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LineType' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.LineTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Progressive() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.ProgressiveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Progressive' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.ProgressiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DecimalPlaces() As Short
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.DecimalPlacesColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DecimalPlaces' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.DecimalPlacesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Coordinates() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.CoordinatesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Coordinates' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.CoordinatesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Period() As Single
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.PeriodColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Period' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.PeriodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend1DrawMode() As Single
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.Trend1DrawModeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend1DrawMode' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.Trend1DrawModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend2DrawMode() As Single
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.Trend2DrawModeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend2DrawMode' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.Trend2DrawModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DrawingTool() As Single
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.DrawingToolColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DrawingTool' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.DrawingToolColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Trend1DrawArcs() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.Trend1DrawArcsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Trend1DrawArcs' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.Trend1DrawArcsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShowPivotPoints() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.ShowPivotPointsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowPivotPoints' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.ShowPivotPointsColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
