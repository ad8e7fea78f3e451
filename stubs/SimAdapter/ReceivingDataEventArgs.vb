' Stand-in for the SimAdapter client library's event data, which can't be had. A sample is a line
' of Name=Value pairs split by spaces, named as TelemetryData's fields, flags 1 or 0; a missing
' name stays 0.
Public Class ReceivingDataEventArgs
    Inherits EventArgs

    Public ReadOnly Data As New TelemetryData

    Public Sub New(ByVal line As String)
        For Each pair In line.Split(" "c)
            Dim parts = pair.Split("="c)
            Dim field = GetType(TelemetryData).GetField(parts(0))
            If field IsNot Nothing AndAlso parts.Length = 2 Then
                field.SetValue(Data, Convert.ChangeType(Val(parts(1)), field.FieldType))
            End If
        Next
    End Sub

End Class

Public Class TelemetryData
    Public RPM, MaxRPM, Gear As Integer
    Public Pit, SpeedLimiter, ShiftLight As Boolean
    Public WaterTemp, OilTemp, Speed As Single
End Class
