Option Strict Off
Option Explicit On

Partial Public Class SystemFXDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SavedSettingsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ShowClusters() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.ShowClustersColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowClusters' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.ShowClustersColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DateCol() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.DateColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCol' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.DateColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OpenCol() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.OpenColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OpenCol' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.OpenColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property HighCol() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.HighColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HighCol' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.HighColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LowCol() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.LowColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LowCol' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.LowColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CloseCol() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.CloseColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CloseCol' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.CloseColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TimeCol() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.TimeColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeCol' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.TimeColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PPCol() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.PPColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PPCol' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.PPColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property R1Col() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.R1ColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R1Col' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.R1ColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property R2Col() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.R2ColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R2Col' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.R2ColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property R3Col() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.R3ColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R3Col' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.R3ColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property S1Col() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.S1ColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S1Col' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.S1ColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property S2Col() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.S2ColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2Col' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.S2ColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property S3Col() As String
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.S3ColColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3Col' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.S3ColColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VolMA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableSavedSettings.VolMAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VolMA' in table 'SavedSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSavedSettings.VolMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.DescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescNull()
            Me(Me.tableSavedSettings.DescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRecKeyNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.RecKeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRecKeyNull()
            Me(Me.tableSavedSettings.RecKeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStyleNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.StyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStyleNull()
            Me(Me.tableSavedSettings.StyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsWideNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.WideColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetWideNull()
            Me(Me.tableSavedSettings.WideColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsHighNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.HighColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetHighNull()
            Me(Me.tableSavedSettings.HighColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMA1Null() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.MA1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMA1Null()
            Me(Me.tableSavedSettings.MA1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMA2Null() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.MA2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMA2Null()
            Me(Me.tableSavedSettings.MA2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsZigZagNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.ZigZagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetZigZagNull()
            Me(Me.tableSavedSettings.ZigZagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsZigZagVisibleNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.ZigZagVisibleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetZigZagVisibleNull()
            Me(Me.tableSavedSettings.ZigZagVisibleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMA1ColorNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.MA1ColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMA1ColorNull()
            Me(Me.tableSavedSettings.MA1ColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMA2ColorNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.MA2ColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMA2ColorNull()
            Me(Me.tableSavedSettings.MA2ColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsZigZagColorNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.ZigZagColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetZigZagColorNull()
            Me(Me.tableSavedSettings.ZigZagColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLineColorNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.LineColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLineColorNull()
            Me(Me.tableSavedSettings.LineColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLineThickNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.LineThickColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLineThickNull()
            Me(Me.tableSavedSettings.LineThickColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMainLineColorNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.MainLineColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMainLineColorNull()
            Me(Me.tableSavedSettings.MainLineColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTrend1LineColorNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.Trend1LineColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTrend1LineColorNull()
            Me(Me.tableSavedSettings.Trend1LineColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTrend1LineThickNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.Trend1LineThickColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTrend1LineThickNull()
            Me(Me.tableSavedSettings.Trend1LineThickColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTrend2LineColorNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.Trend2LineColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTrend2LineColorNull()
            Me(Me.tableSavedSettings.Trend2LineColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTrend2LineThickNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.Trend2LineThickColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTrend2LineThickNull()
            Me(Me.tableSavedSettings.Trend2LineThickColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLineTypeNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.LineTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLineTypeNull()
            Me(Me.tableSavedSettings.LineTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsProgressiveNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.ProgressiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetProgressiveNull()
            Me(Me.tableSavedSettings.ProgressiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDecimalPlacesNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.DecimalPlacesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDecimalPlacesNull()
            Me(Me.tableSavedSettings.DecimalPlacesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCoordinatesNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.CoordinatesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCoordinatesNull()
            Me(Me.tableSavedSettings.CoordinatesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPeriodNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.PeriodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPeriodNull()
            Me(Me.tableSavedSettings.PeriodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTrend1DrawModeNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.Trend1DrawModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTrend1DrawModeNull()
            Me(Me.tableSavedSettings.Trend1DrawModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTrend2DrawModeNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.Trend2DrawModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTrend2DrawModeNull()
            Me(Me.tableSavedSettings.Trend2DrawModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDrawingToolNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.DrawingToolColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDrawingToolNull()
            Me(Me.tableSavedSettings.DrawingToolColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTrend1DrawArcsNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.Trend1DrawArcsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTrend1DrawArcsNull()
            Me(Me.tableSavedSettings.Trend1DrawArcsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsShowPivotPointsNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.ShowPivotPointsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetShowPivotPointsNull()
            Me(Me.tableSavedSettings.ShowPivotPointsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsShowClustersNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.ShowClustersColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetShowClustersNull()
            Me(Me.tableSavedSettings.ShowClustersColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDateColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.DateColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDateColNull()
            Me(Me.tableSavedSettings.DateColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOpenColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.OpenColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOpenColNull()
            Me(Me.tableSavedSettings.OpenColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsHighColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.HighColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetHighColNull()
            Me(Me.tableSavedSettings.HighColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLowColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.LowColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLowColNull()
            Me(Me.tableSavedSettings.LowColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCloseColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.CloseColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCloseColNull()
            Me(Me.tableSavedSettings.CloseColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTimeColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.TimeColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTimeColNull()
            Me(Me.tableSavedSettings.TimeColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPPColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.PPColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPPColNull()
            Me(Me.tableSavedSettings.PPColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsR1ColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.R1ColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetR1ColNull()
            Me(Me.tableSavedSettings.R1ColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsR2ColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.R2ColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetR2ColNull()
            Me(Me.tableSavedSettings.R2ColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsR3ColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.R3ColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetR3ColNull()
            Me(Me.tableSavedSettings.R3ColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsS1ColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.S1ColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetS1ColNull()
            Me(Me.tableSavedSettings.S1ColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsS2ColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.S2ColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetS2ColNull()
            Me(Me.tableSavedSettings.S2ColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsS3ColNull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.S3ColColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetS3ColNull()
            Me(Me.tableSavedSettings.S3ColColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVolMANull() As Boolean
            Return Me.IsNull(Me.tableSavedSettings.VolMAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVolMANull()
            Me(Me.tableSavedSettings.VolMAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ChartStylesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ChartStylesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ChartStylesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As ChartStylesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DrawingSettingsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DrawingSettingsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As DrawingSettingsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As DrawingSettingsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FXHistoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FXHistoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As FXHistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
    End Class
    
End Class
