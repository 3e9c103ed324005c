<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        StatusStrip1 = New StatusStrip()
        ssNameDate = New ToolStripStatusLabel()
        txtWorkerName = New TextBox()
        txtNumberOfPieces = New TextBox()
        Label1 = New Label()
        Label2 = New Label()
        lblPay = New Label()
        GroupBox1 = New GroupBox()
        BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        btnCalculate = New Button()
        btnClear = New Button()
        btnSummary = New Button()
        btnClearAll = New Button()
        btnExit = New Button()
        StatusStrip1.SuspendLayout()
        GroupBox1.SuspendLayout()
        SuspendLayout()
        ' 
        ' StatusStrip1
        ' 
        StatusStrip1.ImageScalingSize = New Size(20, 20)
        StatusStrip1.Items.AddRange(New ToolStripItem() {ssNameDate})
        StatusStrip1.Location = New Point(0, 349)
        StatusStrip1.Name = "StatusStrip1"
        StatusStrip1.Size = New Size(328, 22)
        StatusStrip1.TabIndex = 0
        StatusStrip1.Text = "StatusStrip1"
        ' 
        ' ssNameDate
        ' 
        ssNameDate.Name = "ssNameDate"
        ssNameDate.Size = New Size(0, 16)
        ' 
        ' txtWorkerName
        ' 
        txtWorkerName.Location = New Point(150, 60)
        txtWorkerName.Name = "txtWorkerName"
        txtWorkerName.Size = New Size(125, 27)
        txtWorkerName.TabIndex = 0
        ' 
        ' txtNumberOfPieces
        ' 
        txtNumberOfPieces.Location = New Point(150, 97)
        txtNumberOfPieces.Name = "txtNumberOfPieces"
        txtNumberOfPieces.Size = New Size(125, 27)
        txtNumberOfPieces.TabIndex = 1
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(35, 67)
        Label1.Name = "Label1"
        Label1.Size = New Size(109, 20)
        Label1.TabIndex = 3
        Label1.Text = "Workers Name:"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(14, 104)
        Label2.Name = "Label2"
        Label2.Size = New Size(130, 20)
        Label2.TabIndex = 4
        Label2.Text = "Number of pieces:"
        ' 
        ' lblPay
        ' 
        lblPay.AutoSize = True
        lblPay.Location = New Point(6, 35)
        lblPay.Name = "lblPay"
        lblPay.Size = New Size(0, 20)
        lblPay.TabIndex = 5
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(lblPay)
        GroupBox1.Location = New Point(61, 176)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(203, 83)
        GroupBox1.TabIndex = 7
        GroupBox1.TabStop = False
        GroupBox1.Text = "Worker Pay"
        ' 
        ' btnCalculate
        ' 
        btnCalculate.Location = New Point(14, 141)
        btnCalculate.Name = "btnCalculate"
        btnCalculate.Size = New Size(94, 29)
        btnCalculate.TabIndex = 2
        btnCalculate.Text = "&Calculate"
        btnCalculate.UseVisualStyleBackColor = True
        ' 
        ' btnClear
        ' 
        btnClear.Location = New Point(214, 141)
        btnClear.Name = "btnClear"
        btnClear.Size = New Size(94, 29)
        btnClear.TabIndex = 4
        btnClear.Text = "Clea&r"
        btnClear.UseVisualStyleBackColor = True
        ' 
        ' btnSummary
        ' 
        btnSummary.Enabled = False
        btnSummary.Location = New Point(114, 141)
        btnSummary.Name = "btnSummary"
        btnSummary.Size = New Size(94, 29)
        btnSummary.TabIndex = 3
        btnSummary.Text = "&Summary"
        btnSummary.UseVisualStyleBackColor = True
        ' 
        ' btnClearAll
        ' 
        btnClearAll.Location = New Point(61, 279)
        btnClearAll.Name = "btnClearAll"
        btnClearAll.Size = New Size(94, 29)
        btnClearAll.TabIndex = 5
        btnClearAll.Text = "Clear &All"
        btnClearAll.UseVisualStyleBackColor = True
        ' 
        ' btnExit
        ' 
        btnExit.Location = New Point(170, 279)
        btnExit.Name = "btnExit"
        btnExit.Size = New Size(94, 29)
        btnExit.TabIndex = 6
        btnExit.Text = "&Exit"
        btnExit.UseVisualStyleBackColor = True
        ' 
        ' Form1
        ' 
        AcceptButton = btnCalculate
        AutoScaleDimensions = New SizeF(8F, 20F)
        AutoScaleMode = AutoScaleMode.None
        CancelButton = btnClear
        ClientSize = New Size(328, 371)
        Controls.Add(btnExit)
        Controls.Add(btnClearAll)
        Controls.Add(btnSummary)
        Controls.Add(btnClear)
        Controls.Add(btnCalculate)
        Controls.Add(GroupBox1)
        Controls.Add(Label2)
        Controls.Add(Label1)
        Controls.Add(txtNumberOfPieces)
        Controls.Add(txtWorkerName)
        Controls.Add(StatusStrip1)
        Name = "Form1"
        Text = "Pay Calculator"
        StatusStrip1.ResumeLayout(False)
        StatusStrip1.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ssNameDate As ToolStripStatusLabel
    Friend WithEvents txtWorkerName As TextBox
    Friend WithEvents txtNumberOfPieces As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblPay As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnCalculate As Button
    Friend WithEvents btnClear As Button
    Friend WithEvents btnSummary As Button
    Friend WithEvents btnClearAll As Button
    Friend WithEvents btnExit As Button

End Class
