<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FBWFNETTEST
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FBWFNETTEST))
        Me.btnEnable = New System.Windows.Forms.Button()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.btnDisable = New System.Windows.Forms.Button()
        Me.txtCurrentState = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNextState = New System.Windows.Forms.TextBox()
        Me.btnEnableCacheCompression = New System.Windows.Forms.Button()
        Me.btnDisableCacheCompression = New System.Windows.Forms.Button()
        Me.btnEnableCache = New System.Windows.Forms.Button()
        Me.btnDisableCache = New System.Windows.Forms.Button()
        Me.txtCompressionNextStatus = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCompressionStatus = New System.Windows.Forms.TextBox()
        Me.txtCachenextStatus = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCacheStatus = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnEnable
        '
        Me.btnEnable.Location = New System.Drawing.Point(12, 25)
        Me.btnEnable.Name = "btnEnable"
        Me.btnEnable.Size = New System.Drawing.Size(162, 23)
        Me.btnEnable.TabIndex = 0
        Me.btnEnable.Text = "FBWF Enable"
        Me.btnEnable.UseVisualStyleBackColor = True
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(0, 266)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.ReadOnly = True
        Me.txtResult.Size = New System.Drawing.Size(314, 20)
        Me.txtResult.TabIndex = 1
        '
        'btnDisable
        '
        Me.btnDisable.Location = New System.Drawing.Point(12, 54)
        Me.btnDisable.Name = "btnDisable"
        Me.btnDisable.Size = New System.Drawing.Size(162, 23)
        Me.btnDisable.TabIndex = 2
        Me.btnDisable.Text = "FBWF Disable"
        Me.btnDisable.UseVisualStyleBackColor = True
        '
        'txtCurrentState
        '
        Me.txtCurrentState.Location = New System.Drawing.Point(332, 28)
        Me.txtCurrentState.Name = "txtCurrentState"
        Me.txtCurrentState.ReadOnly = True
        Me.txtCurrentState.Size = New System.Drawing.Size(135, 20)
        Me.txtCurrentState.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(221, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "FBWF Current State:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(221, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "FBWF Next State:"
        '
        'txtNextState
        '
        Me.txtNextState.Location = New System.Drawing.Point(332, 54)
        Me.txtNextState.Name = "txtNextState"
        Me.txtNextState.ReadOnly = True
        Me.txtNextState.Size = New System.Drawing.Size(135, 20)
        Me.txtNextState.TabIndex = 6
        '
        'btnEnableCacheCompression
        '
        Me.btnEnableCacheCompression.Location = New System.Drawing.Point(12, 96)
        Me.btnEnableCacheCompression.Name = "btnEnableCacheCompression"
        Me.btnEnableCacheCompression.Size = New System.Drawing.Size(162, 23)
        Me.btnEnableCacheCompression.TabIndex = 7
        Me.btnEnableCacheCompression.Text = "Enable Cache Compression"
        Me.btnEnableCacheCompression.UseVisualStyleBackColor = True
        '
        'btnDisableCacheCompression
        '
        Me.btnDisableCacheCompression.Location = New System.Drawing.Point(12, 125)
        Me.btnDisableCacheCompression.Name = "btnDisableCacheCompression"
        Me.btnDisableCacheCompression.Size = New System.Drawing.Size(162, 23)
        Me.btnDisableCacheCompression.TabIndex = 8
        Me.btnDisableCacheCompression.Text = "Disable Cache Compression"
        Me.btnDisableCacheCompression.UseVisualStyleBackColor = True
        '
        'btnEnableCache
        '
        Me.btnEnableCache.Location = New System.Drawing.Point(12, 167)
        Me.btnEnableCache.Name = "btnEnableCache"
        Me.btnEnableCache.Size = New System.Drawing.Size(162, 23)
        Me.btnEnableCache.TabIndex = 9
        Me.btnEnableCache.Text = "Enable Pre-Alloc Cache"
        Me.btnEnableCache.UseVisualStyleBackColor = True
        '
        'btnDisableCache
        '
        Me.btnDisableCache.Location = New System.Drawing.Point(12, 196)
        Me.btnDisableCache.Name = "btnDisableCache"
        Me.btnDisableCache.Size = New System.Drawing.Size(162, 23)
        Me.btnDisableCache.TabIndex = 10
        Me.btnDisableCache.Text = "Disable Pre-Alloc Cache"
        Me.btnDisableCache.UseVisualStyleBackColor = True
        '
        'txtCompressionNextStatus
        '
        Me.txtCompressionNextStatus.Location = New System.Drawing.Point(332, 122)
        Me.txtCompressionNextStatus.Name = "txtCompressionNextStatus"
        Me.txtCompressionNextStatus.ReadOnly = True
        Me.txtCompressionNextStatus.Size = New System.Drawing.Size(135, 20)
        Me.txtCompressionNextStatus.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(196, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Compression Next State:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(221, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Compression State:"
        '
        'txtCompressionStatus
        '
        Me.txtCompressionStatus.Location = New System.Drawing.Point(332, 96)
        Me.txtCompressionStatus.Name = "txtCompressionStatus"
        Me.txtCompressionStatus.ReadOnly = True
        Me.txtCompressionStatus.Size = New System.Drawing.Size(135, 20)
        Me.txtCompressionStatus.TabIndex = 11
        '
        'txtCachenextStatus
        '
        Me.txtCachenextStatus.Location = New System.Drawing.Point(332, 193)
        Me.txtCachenextStatus.Name = "txtCachenextStatus"
        Me.txtCachenextStatus.ReadOnly = True
        Me.txtCachenextStatus.Size = New System.Drawing.Size(135, 20)
        Me.txtCachenextStatus.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(221, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Cache Next State:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(245, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Cache State:"
        '
        'txtCacheStatus
        '
        Me.txtCacheStatus.Location = New System.Drawing.Point(332, 167)
        Me.txtCacheStatus.Name = "txtCacheStatus"
        Me.txtCacheStatus.ReadOnly = True
        Me.txtCacheStatus.Size = New System.Drawing.Size(135, 20)
        Me.txtCacheStatus.TabIndex = 15
        '
        'FBWFNETTEST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.CornflowerBlue
        Me.ClientSize = New System.Drawing.Size(479, 284)
        Me.Controls.Add(Me.txtCachenextStatus)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCacheStatus)
        Me.Controls.Add(Me.txtCompressionNextStatus)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCompressionStatus)
        Me.Controls.Add(Me.btnDisableCache)
        Me.Controls.Add(Me.btnEnableCache)
        Me.Controls.Add(Me.btnDisableCacheCompression)
        Me.Controls.Add(Me.btnEnableCacheCompression)
        Me.Controls.Add(Me.txtNextState)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCurrentState)
        Me.Controls.Add(Me.btnDisable)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.btnEnable)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FBWFNETTEST"
        Me.Text = "FBWF NET TEST"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnEnable As System.Windows.Forms.Button
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents btnDisable As System.Windows.Forms.Button
    Friend WithEvents txtCurrentState As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNextState As System.Windows.Forms.TextBox
    Friend WithEvents btnEnableCacheCompression As System.Windows.Forms.Button
    Friend WithEvents btnDisableCacheCompression As System.Windows.Forms.Button
    Friend WithEvents btnEnableCache As System.Windows.Forms.Button
    Friend WithEvents btnDisableCache As System.Windows.Forms.Button
    Friend WithEvents txtCompressionNextStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCompressionStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtCachenextStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCacheStatus As System.Windows.Forms.TextBox

End Class
