' A form for switching a write filter, its cache and the cache's compression on or off, showing
' the current and next state of each. Every button handler passes Nothing to the matching FBWFAPI
' call, shows the returned text in txtResult, then calls FBWFStatusUpdate so the state boxes
' reflect the change. The constructor runs FBWFStatusUpdate once after InitializeComponent,
' because it writes to controls created by that call.
Imports FBWF_Class.ALVOZA

Public Class FBWFNETTEST
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call
        FBWFStatusUpdate()
    End Sub

    Private Sub btnEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnable.Click
        ' The returned text is shown unchanged, and the refresh runs whatever the call returned.
        Me.txtResult.Text = FBWFAPI.FBWFEnable(Nothing)
        FBWFStatusUpdate()
    End Sub

    Private Sub btnDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisable.Click
        Me.txtResult.Text = FBWFAPI.FBWFDisable(Nothing)
        FBWFStatusUpdate()
    End Sub

    ''' <summary>
    ''' Each status query is read as a two-character code: the first character is the current state,
    ''' the second the next state, with "1" meaning Enabled. For example, "01" shows current
    ''' Disabled and next Enabled.
    ''' </summary>
    Public Sub FBWFStatusUpdate()
        Select Case FBWFAPI.FBWFStatus(Nothing)
            Case "00"
                Me.txtCurrentState.Text = "Disabled"
                Me.txtNextState.Text = "Disabled"
            Case "01"
                Me.txtCurrentState.Text = "Disabled"
                Me.txtNextState.Text = "Enabled"
            Case "10"
                Me.txtCurrentState.Text = "Enabled"
                Me.txtNextState.Text = "Disabled"
            Case "11"
                Me.txtCurrentState.Text = "Enabled"
                Me.txtNextState.Text = "Enabled"
            ' "Error" replaces whatever a button handler just put in txtResult and leaves these
            ' state boxes as they were. Any other unmatched string changes nothing.
            Case "Error"
                Me.txtResult.Text = "Error getting FBWF Status"
        End Select
        ' The cache status uses the same code scheme as the filter status above.
        Select Case FBWFAPI.FBWFCacheStatus(Nothing)
            Case "00"
                Me.txtCacheStatus.Text = "Disabled"
                Me.txtCachenextStatus.Text = "Disabled"
            Case "01"
                Me.txtCacheStatus.Text = "Disabled"
                Me.txtCachenextStatus.Text = "Enabled"
            Case "10"
                Me.txtCacheStatus.Text = "Enabled"
                Me.txtCachenextStatus.Text = "Disabled"
            Case "11"
                Me.txtCacheStatus.Text = "Enabled"
                Me.txtCachenextStatus.Text = "Enabled"
            Case "Error"
                Me.txtResult.Text = "Error getting FBWF Cache Status"
        End Select
        ' The three queries run in order, so if more than one returns "Error", txtResult keeps
        ' only the last message.
        Select Case FBWFAPI.FBWFCompressionStatus(Nothing)
            Case "00"
                Me.txtCompressionStatus.Text = "Disabled"
                Me.txtCompressionNextStatus.Text = "Disabled"
            Case "01"
                Me.txtCompressionStatus.Text = "Disabled"
                Me.txtCompressionNextStatus.Text = "Enabled"
            Case "10"
                Me.txtCompressionStatus.Text = "Enabled"
                Me.txtCompressionNextStatus.Text = "Disabled"
            Case "11"
                Me.txtCompressionStatus.Text = "Enabled"
                Me.txtCompressionNextStatus.Text = "Enabled"
            Case "Error"
                Me.txtResult.Text = "Error getting FBWF Compression Status"
        End Select
    End Sub

    Private Sub btnEnableCacheCompression_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnableCacheCompression.Click
        Me.txtResult.Text = FBWFAPI.FBWFEnableCompression(Nothing)
        FBWFStatusUpdate()
    End Sub

    Private Sub btnDisableCacheCompression_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableCacheCompression.Click
        Me.txtResult.Text = FBWFAPI.FBWFDisableCompression(Nothing)
        FBWFStatusUpdate()
    End Sub

    Private Sub btnEnableCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnableCache.Click
        Me.txtResult.Text = FBWFAPI.FBWFEnableCache(Nothing)
        FBWFStatusUpdate()
    End Sub

    Private Sub btnDisableCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableCache.Click
        Me.txtResult.Text = FBWFAPI.FBWFDisableCache(Nothing)
        FBWFStatusUpdate()
    End Sub
End Class
