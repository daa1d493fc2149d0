' Adds up every byte of the array, wrapping past UInteger.MaxValue, and returns 0 for an empty
' array.
Imports App.Forms
Namespace Global.Checksums
Public Class ChecksumCalculator

    Public Function ComputeChecksum(ByVal data As Byte()) As UInteger
        Dim sum As UInteger = 0
        For Each value As Byte In data
            sum = CUInt((CLng(sum) + value) And UInteger.MaxValue)
        Next
        Return (sum And UInteger.MaxValue)
    End Function

End Class
End Namespace
