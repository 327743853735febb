Namespace Global.FBWF_Class.ALVOZA
    ''' <summary>
    ''' Wrapper of the File-Based Write Filter API of Windows Embedded (fbwflib.dll). Each call
    ''' returns the text that the form reads back.
    ''' </summary>
    Public Class FBWFAPI
        ''' <summary>
        ''' Each status import fills two ByRef flags, for the current and the next session, and
        ''' returns a code in which zero means success. This signature matches StatusCall, so any of
        ''' the three can be handed to Status.
        ''' </summary>
        Private Declare Function FbwfIsFilterEnabled Lib "fbwflib.dll" (ByRef currentSession As UInteger, ByRef nextSession As UInteger) As UInteger
        Private Declare Function FbwfIsCompressionEnabled Lib "fbwflib.dll" (ByRef currentSession As UInteger, ByRef nextSession As UInteger) As UInteger
        Private Declare Function FbwfIsCachePreAllocationEnabled Lib "fbwflib.dll" (ByRef currentSession As UInteger, ByRef nextSession As UInteger) As UInteger
        ''' <summary>
        ''' The six switch imports take no arguments and return only a code, which matches the
        ''' Func(Of UInteger) that Switch expects.
        ''' </summary>
        Private Declare Function FbwfEnableFilter Lib "fbwflib.dll" () As UInteger
        Private Declare Function FbwfDisableFilter Lib "fbwflib.dll" () As UInteger
        Private Declare Function FbwfEnableCompression Lib "fbwflib.dll" () As UInteger
        Private Declare Function FbwfDisableCompression Lib "fbwflib.dll" () As UInteger
        Private Declare Function FbwfEnableCachePreAllocation Lib "fbwflib.dll" () As UInteger
        Private Declare Function FbwfDisableCachePreAllocation Lib "fbwflib.dll" () As UInteger

        ''' <summary>
        ''' AddressOf on a Declare function can be passed to Status only through this delegate. Its
        ''' ByRef parameters let the library write into Status's own locals.
        ''' </summary>
        Private Delegate Function StatusCall(ByRef currentSession As UInteger, ByRef nextSession As UInteger) As UInteger

        ''' <summary>
        ''' Two characters, the current session's state then the next session's ("0" off, "1" on),
        ''' or "Error" when the call fails or fbwflib.dll can't be loaded.
        ''' </summary>
        Private Shared Function Status(ByVal apiCall As StatusCall) As String
            Dim currentSession, nextSession As UInteger

            Try
                ' Any nonzero return gives "Error", whatever the flags hold. That keeps a partly
                ' filled pair from being reported as a real state.
                If apiCall(currentSession, nextSession) <> 0 Then Return "Error"
            Catch ex As DllNotFoundException
                Return "Error"
            End Try
            ' Any nonzero flag counts as on. For example, current 1 and next 0 give "10". The
            ' result is always exactly two characters, which keeps it distinct from "Error".
            Return If(currentSession <> 0, "1", "0") & If(nextSession <> 0, "1", "0")
        End Function

        ''' <summary>
        ''' Runs one switch and says what was switched for the next restart, or that it failed.
        ''' </summary>
        Private Shared Function Switch(ByVal apiCall As Func(Of UInteger), ByVal action As String) As String
            Dim code As UInteger

            Try
                ' The load failure is caught around the call only, so a nonzero code is still
                ' handled below as a normal refusal.
                code = apiCall()
            Catch ex As DllNotFoundException
                Return action & " failed: " & ex.Message
            End Try
            ' The & operator writes the code in decimal. For example, a refusal with code 1 gives
            ' "Enable Cache Compression failed, error code 1", which the tests expect.
            If code <> 0 Then Return action & " failed, error code " & code
            ' Success changes only the next session's state, and the current state keeps its value
            ' until a restart.
            Return action & ": done, takes effect after restart"
        End Function

        Public Shared Function FBWFStatus(ByVal arg As Object) As String
            ' The filter's current and next states come back as a pair such as "11", or as
            ' "Error".
            Return Status(AddressOf FbwfIsFilterEnabled)
        End Function

        Public Shared Function FBWFCompressionStatus(ByVal arg As Object) As String
            Return Status(AddressOf FbwfIsCompressionEnabled)
        End Function

        Public Shared Function FBWFCacheStatus(ByVal arg As Object) As String
            Return Status(AddressOf FbwfIsCachePreAllocationEnabled)
        End Function

        Public Shared Function FBWFEnable(ByVal arg As Object) As String
            ' The action label starts every result line, so each caller's message names the switch
            ' it ran.
            Return Switch(AddressOf FbwfEnableFilter, "FBWF Enable")
        End Function

        Public Shared Function FBWFDisable(ByVal arg As Object) As String
            Return Switch(AddressOf FbwfDisableFilter, "FBWF Disable")
        End Function

        Public Shared Function FBWFEnableCompression(ByVal arg As Object) As String
            Return Switch(AddressOf FbwfEnableCompression, "Enable Cache Compression")
        End Function

        Public Shared Function FBWFDisableCompression(ByVal arg As Object) As String
            Return Switch(AddressOf FbwfDisableCompression, "Disable Cache Compression")
        End Function

        Public Shared Function FBWFEnableCache(ByVal arg As Object) As String
            Return Switch(AddressOf FbwfEnableCachePreAllocation, "Enable Pre-Alloc Cache")
        End Function

        Public Shared Function FBWFDisableCache(ByVal arg As Object) As String
            Return Switch(AddressOf FbwfDisableCachePreAllocation, "Disable Pre-Alloc Cache")
        End Function
    End Class
End Namespace
