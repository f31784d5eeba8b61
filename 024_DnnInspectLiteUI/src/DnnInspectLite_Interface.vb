Namespace Global.DnnInspectLite_Interface

    ''' <summary>The values the DNN inspection item's data use.</summary>
    Public Module InterfaceDefine
        ''' <summary>Image labels (imageFileLabel): NG 0, OK 1.</summary>
        Public Const E_NG As Integer = 0
        Public Const E_OK As Integer = 1
        ''' <summary>Switches of the item's data.</summary>
        Public Const E_FALSE As Integer = 0
        Public Const E_TRUE As Integer = 1
    End Module

    ''' <summary>Whether this PC's processor has the AVX2 instructions the item's training needs.</summary>
    Public Class CpuChecker
        Private Const PF_AVX2_INSTRUCTIONS_AVAILABLE As Integer = 40
        Private Declare Function IsProcessorFeaturePresent Lib "kernel32" (ByVal feature As Integer) As Boolean

        Public Shared Function CPUCheck() As Boolean
            If IO.File.Exists("/proc/cpuinfo") Then
                Return System.Text.RegularExpressions.Regex.IsMatch(IO.File.ReadAllText("/proc/cpuinfo"), "\bavx2\b")
            End If
            Return IsProcessorFeaturePresent(PF_AVX2_INSTRUCTIONS_AVAILABLE)
        End Function
    End Class

End Namespace
