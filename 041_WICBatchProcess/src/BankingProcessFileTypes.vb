''' <summary>
''' File types for the banking process from the database
''' </summary>
''' <remarks></remarks>
Public Enum BankingProcessFileTypes
    ''' <summary>
    ''' Underlying values run from zero in declared order. Inserting or reordering entries
    ''' renumbers every later member.
    ''' </summary>
    bpftVendorFile
    bpftStampFile
    bpftPriceFile
    bpftFIIssuanceFile
    bpftPaidFile
    bpftStopPayFile
    bpftCDCFile
End Enum
