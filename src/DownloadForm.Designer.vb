<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DownloadForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PanelConnecting = New System.Windows.Forms.Panel
        Me.btnTryAgain = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblConnect = New System.Windows.Forms.Label
        Me.PanelInfo = New System.Windows.Forms.Panel
        Me.btnCancelDownload = New System.Windows.Forms.Button
        Me.btnContinue = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboRange = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSymbol = New System.Windows.Forms.TextBox
        Me.lblMsg = New System.Windows.Forms.Label
        Me.SystemFXDataset = New SystemFibonacciFX.SystemFXDataSet
        Me.SysSetupBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SysSetupTableAdapter = New SystemFibonacciFX.SystemFXDataSetTableAdapters.SysSetupTableAdapter
        Me.TickersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TickersTableAdapter = New SystemFibonacciFX.SystemFXDataSetTableAdapters.TickersTableAdapter
        Me.HistoryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.HistoryTableAdapter = New SystemFibonacciFX.SystemFXDataSetTableAdapters.HistoryTableAdapter
        Me.PanelConnecting.SuspendLayout()
        Me.PanelInfo.SuspendLayout()
        CType(Me.SystemFXDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SysSetupBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TickersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelConnecting
        '
        Me.PanelConnecting.BackColor = System.Drawing.Color.Transparent
        Me.PanelConnecting.Controls.Add(Me.btnTryAgain)
        Me.PanelConnecting.Controls.Add(Me.btnCancel)
        Me.PanelConnecting.Controls.Add(Me.lblConnect)
        Me.PanelConnecting.Location = New System.Drawing.Point(7, 46)
        Me.PanelConnecting.Name = "PanelConnecting"
        Me.PanelConnecting.Size = New System.Drawing.Size(264, 80)
        Me.PanelConnecting.TabIndex = 5
        Me.PanelConnecting.Visible = False
        '
        'btnTryAgain
        '
        Me.btnTryAgain.Location = New System.Drawing.Point(130, 10)
        Me.btnTryAgain.Name = "btnTryAgain"
        Me.btnTryAgain.Size = New System.Drawing.Size(75, 25)
        Me.btnTryAgain.TabIndex = 4
        Me.btnTryAgain.Text = "Try Again"
        Me.btnTryAgain.UseVisualStyleBackColor = True
        Me.btnTryAgain.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(52, 10)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'lblConnect
        '
        Me.lblConnect.BackColor = System.Drawing.Color.Transparent
        Me.lblConnect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConnect.Location = New System.Drawing.Point(14, 44)
        Me.lblConnect.Name = "lblConnect"
        Me.lblConnect.Size = New System.Drawing.Size(237, 14)
        Me.lblConnect.TabIndex = 9
        '
        'PanelInfo
        '
        Me.PanelInfo.BackColor = System.Drawing.Color.Transparent
        Me.PanelInfo.Controls.Add(Me.btnCancelDownload)
        Me.PanelInfo.Controls.Add(Me.btnContinue)
        Me.PanelInfo.Controls.Add(Me.Label2)
        Me.PanelInfo.Controls.Add(Me.cboRange)
        Me.PanelInfo.Controls.Add(Me.Label1)
        Me.PanelInfo.Controls.Add(Me.txtSymbol)
        Me.PanelInfo.Location = New System.Drawing.Point(5, 30)
        Me.PanelInfo.Name = "PanelInfo"
        Me.PanelInfo.Size = New System.Drawing.Size(268, 108)
        Me.PanelInfo.TabIndex = 6
        '
        'btnCancelDownload
        '
        Me.btnCancelDownload.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelDownload.Location = New System.Drawing.Point(58, 72)
        Me.btnCancelDownload.Name = "btnCancelDownload"
        Me.btnCancelDownload.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelDownload.TabIndex = 5
        Me.btnCancelDownload.Text = "Cancel"
        Me.btnCancelDownload.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(136, 72)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(75, 23)
        Me.btnContinue.TabIndex = 6
        Me.btnContinue.Text = "Download"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(54, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 30)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Range:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRange
        '
        Me.cboRange.BackColor = System.Drawing.Color.White
        Me.cboRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRange.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cboRange.FormattingEnabled = True
        Me.cboRange.Items.AddRange(New Object() {"1 Month", "2 Months", "3 Months", "6 Months", "1 Year", "2 Years", "3 Years", "5 Years", "1 Decade"})
        Me.cboRange.Location = New System.Drawing.Point(108, 36)
        Me.cboRange.Name = "cboRange"
        Me.cboRange.Size = New System.Drawing.Size(108, 24)
        Me.cboRange.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label1.Location = New System.Drawing.Point(44, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 28)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Symbol:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSymbol
        '
        Me.txtSymbol.BackColor = System.Drawing.Color.White
        Me.txtSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSymbol.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtSymbol.Location = New System.Drawing.Point(108, 8)
        Me.txtSymbol.MaxLength = 25
        Me.txtSymbol.Name = "txtSymbol"
        Me.txtSymbol.Size = New System.Drawing.Size(82, 22)
        Me.txtSymbol.TabIndex = 0
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblMsg.Location = New System.Drawing.Point(5, 138)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(268, 30)
        Me.lblMsg.TabIndex = 7
        Me.lblMsg.Text = "Download a Ticker"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SystemFXDataset
        '
        Me.SystemFXDataset.DataSetName = "SystemFXDataset"
        Me.SystemFXDataset.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SysSetupBindingSource
        '
        Me.SysSetupBindingSource.DataMember = "SysSetup"
        Me.SysSetupBindingSource.DataSource = Me.SystemFXDataset
        '
        'SysSetupTableAdapter
        '
        Me.SysSetupTableAdapter.ClearBeforeFill = True
        '
        'TickersBindingSource
        '
        Me.TickersBindingSource.DataMember = "Tickers"
        Me.TickersBindingSource.DataSource = Me.SystemFXDataset
        '
        'TickersTableAdapter
        '
        Me.TickersTableAdapter.ClearBeforeFill = True
        '
        'HistoryBindingSource
        '
        Me.HistoryBindingSource.DataMember = "History"
        Me.HistoryBindingSource.DataSource = Me.SystemFXDataset
        '
        'HistoryTableAdapter
        '
        Me.HistoryTableAdapter.ClearBeforeFill = True
        '
        'DownloadForm
        '
        Me.AcceptButton = Me.btnContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CancelButton = Me.btnCancelDownload
        Me.ClientSize = New System.Drawing.Size(278, 170)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelInfo)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.PanelConnecting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "DownloadForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "System Fibonacci FX"
        Me.PanelConnecting.ResumeLayout(False)
        Me.PanelInfo.ResumeLayout(False)
        Me.PanelInfo.PerformLayout()
        CType(Me.SystemFXDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SysSetupBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TickersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelConnecting As System.Windows.Forms.Panel
    Friend WithEvents PanelInfo As System.Windows.Forms.Panel
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnTryAgain As System.Windows.Forms.Button
    Friend WithEvents lblConnect As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboRange As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSymbol As System.Windows.Forms.TextBox
    Friend WithEvents SystemFXDataset As SystemFibonacciFX.SystemFXDataSet
    Friend WithEvents SysSetupBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents HistoryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents btnCancelDownload As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Public WithEvents SysSetupTableAdapter As SystemFibonacciFX.SystemFXDataSetTableAdapters.SysSetupTableAdapter
    Public WithEvents TickersTableAdapter As SystemFibonacciFX.SystemFXDataSetTableAdapters.TickersTableAdapter
    Public WithEvents HistoryTableAdapter As SystemFibonacciFX.SystemFXDataSetTableAdapters.HistoryTableAdapter
    Public WithEvents TickersBindingSource As System.Windows.Forms.BindingSource
End Class
