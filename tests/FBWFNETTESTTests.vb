Imports FBWF_Class.ALVOZA

''' <summary>
''' Runs against the stand-in from stubs/, loaded from a session where the filter and the
''' pre-allocated cache are on and compression is off (see the Test target). Each test sets the
''' next-session states it needs.
''' </summary>
Public Class FBWFNETTESTTests
    Private Shared Function Shown() As FBWFNETTEST
        ' Show raises the form's Load event, so the boxes have been filled before the caller reads
        ' them. The caller disposes of the form through Using.
        Dim form As New FBWFNETTEST()

        form.Show()
        Return form
    End Function

    Private Shared Function Box(ByVal form As Form, ByVal name As String) As String
        ' False limits the search to the form's direct children. If no control has that name,
        ' indexing (0) throws IndexOutOfRangeException.
        Return form.Controls.Find(name, False)(0).Text
    End Function

    Private Shared Sub Click(ByVal form As Form, ByVal name As String)
        ' CType throws InvalidCastException if the control with that name is not a Button.
        CType(form.Controls.Find(name, False)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub Window_shows_the_three_states_now_and_after_restart()
        ' These calls run before the form opens, so the next-session boxes show them. The
        ' current-session boxes keep the states the session started with.
        FBWFAPI.FBWFEnable(Nothing)
        FBWFAPI.FBWFEnableCompression(Nothing)
        FBWFAPI.FBWFDisableCache(Nothing)
        Using form = Shown()
            ' Each character of a status pair is expected to appear as "Enabled" or "Disabled".
            ' For compression, the pair "01" shows as Disabled now and Enabled next.
            Assert.Equal("Enabled", Box(form, "txtCurrentState"))
            Assert.Equal("Enabled", Box(form, "txtNextState"))
            Assert.Equal("Disabled", Box(form, "txtCompressionStatus"))
            Assert.Equal("Enabled", Box(form, "txtCompressionNextStatus"))
            Assert.Equal("Enabled", Box(form, "txtCacheStatus"))
            Assert.Equal("Disabled", Box(form, "txtCachenextStatus"))
            ' An empty result box means no status read failed while the form was loading.
            Assert.Equal("", Box(form, "txtResult"))
        End Using
    End Sub

    <Fact>
    Public Sub Filter_enable_and_disable_change_its_next_state()
        Using form = Shown()
            Click(form, "btnDisable")
            Assert.Equal("FBWF Disable: done, takes effect after restart", Box(form, "txtResult"))
            Assert.Equal("Enabled", Box(form, "txtCurrentState"))
            ' Disabling changes only the next state, while the current state stays Enabled.
            Assert.Equal("Disabled", Box(form, "txtNextState"))
            Click(form, "btnEnable")
            Assert.Equal("FBWF Enable: done, takes effect after restart", Box(form, "txtResult"))
            Assert.Equal("Enabled", Box(form, "txtNextState"))
        End Using
    End Sub

    <Fact>
    Public Sub Cache_compression_on_and_off()
        Using form = Shown()
            ' The filter's next state is set on first because library state carries over between
            ' tests. The refusal test shows that compression switches fail with code 1 while the
            ' filter is off for the next session.
            Click(form, "btnEnable")
            Click(form, "btnEnableCacheCompression")
            Assert.Equal("Enable Cache Compression: done, takes effect after restart", Box(form, "txtResult"))
            Assert.Equal("Enabled", Box(form, "txtCompressionNextStatus"))
            Click(form, "btnDisableCacheCompression")
            Assert.Equal("Disabled", Box(form, "txtCompressionNextStatus"))
            ' The current compression state stays as the session began, whatever switches are run.
            Assert.Equal("Disabled", Box(form, "txtCompressionStatus"))
        End Using
    End Sub

    <Fact>
    Public Sub Pre_alloc_cache_on_and_off()
        Using form = Shown()
            ' The filter is re-enabled for the same reason as in the compression test, so that the
            ' cache switch is accepted.
            Click(form, "btnEnable")
            Click(form, "btnDisableCache")
            Assert.Equal("Disable Pre-Alloc Cache: done, takes effect after restart", Box(form, "txtResult"))
            Assert.Equal("Disabled", Box(form, "txtCachenextStatus"))
            Assert.Equal("Enabled", Box(form, "txtCacheStatus"))
            Click(form, "btnEnableCache")
            Assert.Equal("Enabled", Box(form, "txtCachenextStatus"))
        End Using
    End Sub

    <Fact>
    Public Sub Switches_refused_while_the_filter_is_off_after_restart_change_no_state()
        Using form = Shown()
            Click(form, "btnDisable")
            ' The snapshots are taken after the filter is disabled, so the assertions below
            ' compare against the states shown just before the refused switches.
            Dim compressionNext = Box(form, "txtCompressionNextStatus")
            Dim cacheNext = Box(form, "txtCachenextStatus")

            Click(form, "btnEnableCacheCompression")
            Assert.Equal("Enable Cache Compression failed, error code 1", Box(form, "txtResult"))
            Click(form, "btnDisableCache")
            Assert.Equal("Disable Pre-Alloc Cache failed, error code 1", Box(form, "txtResult"))
            ' Each refused switch leaves both next-state boxes exactly as they were.
            Assert.Equal(compressionNext, Box(form, "txtCompressionNextStatus"))
            Assert.Equal(cacheNext, Box(form, "txtCachenextStatus"))
            Assert.Equal("Disabled", Box(form, "txtNextState"))
        End Using
    End Sub

    ''' <summary>
    ''' The trait lets a run select this test on its own for a setup where fbwflib.dll cannot be
    ''' loaded, so every status read returns "Error".
    ''' </summary>
    <Fact, Trait("Fbwflib", "missing")>
    Public Sub Failed_status_reads_show_an_error_and_leave_the_boxes_empty()
        Using form = Shown()
            ' One message, naming the compression read, is expected even though the filter and
            ' cache boxes are also left empty.
            Assert.Equal("Error getting FBWF Compression Status", Box(form, "txtResult"))
            Assert.Equal("", Box(form, "txtCurrentState"))
            Assert.Equal("", Box(form, "txtCacheStatus"))
            Assert.Equal("", Box(form, "txtCompressionNextStatus"))
        End Using
    End Sub
End Class
