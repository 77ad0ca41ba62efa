''' <summary>
''' NumberOfDays returns the longer span to LDTU from FDTU or PrintedFDTU; IsLatePickup is true when
''' PrintedFDTU precedes FDTU.
''' </summary>
Public Structure FISetInfo
    Public PrintedFDTU As Date
    Public FDTU As Date
    Public LDTU As Date
    Public Function NumberOfDays() As Integer
        Return Math.Max((LDTU - FDTU).TotalDays, (LDTU - PrintedFDTU).TotalDays)
    End Function
    Public ReadOnly Property IsLatePickup As Boolean
        Get
            Return PrintedFDTU < FDTU
        End Get
    End Property
End Structure
