' Describes the average participants per formula report to the reporting layer. The base
' constructor receives two names, "AverageParticipantsPerFormulaType" and
' "AverageParticipantsPerFormulaItems". The constructor then fills 18 TTXFieldMapping pairs and
' hands the whole array to the inherited TTXFieldMappings member. In each pair, the second name is
' the one the column comments repeat with its SQL type. There are twelve monthly count columns,
' followed by clinic and agency identity columns.
Imports WIC.Reporting

''' <summary>
''' Purpose: Used to map table name with a class for displaying Average Participants Per Formula Report
''' </summary>
Public Class AverageParticipantsPerFormulasReportMapping
    Inherits TTXTableMapping

    Public Sub New()

        ' VB requires MyBase.New as the first statement, so the two base names are fixed before
        ' any field pair exists.
        MyBase.New("AverageParticipantsPerFormulaType", "AverageParticipantsPerFormulaItems")

        ' The first names do not always track the second: "SIXTHMONTH" pairs with
        ' "SixMonthParticipants" and "EIGHTMONTH" with "EighthMonthParticipants". Copy each string
        ' exactly when editing.
        Dim fieldMapping() As TTXFieldMapping

        ' ReDim takes the upper bound, not the count, so 17 yields 18 slots (0 to 17). A new pair
        ' needs this bound raised, and any slot never assigned stays Nothing.
        ReDim fieldMapping(17)

        'FormulaName
        'varchar(40)	
        fieldMapping(0) = (New TTXFieldMapping("FORMULA", "FormulaName"))

        'AverageParticipants	
        'numeric(18, 2)	
        fieldMapping(1) = (New TTXFieldMapping("AVERAGEPARTICIPANTS", "AverageParticipants"))


        'FirstMonthParticipants	
        'int	
        fieldMapping(2) = (New TTXFieldMapping("FIRSTMONTH", "FirstMonthParticipants"))

        'SecondMonthParticipants	
        'int	
        fieldMapping(3) = (New TTXFieldMapping("SECONDMONTH", "SecondMonthParticipants"))

        'ThirdMonthParticipants	
        'int	
        fieldMapping(4) = (New TTXFieldMapping("THIRDMONTH", "ThirdMonthParticipants"))

        'FourthMonthParticipants	
        'int	
        fieldMapping(5) = (New TTXFieldMapping("FOURTHMONTH", "FourthMonthParticipants"))

        'FifthMonthParticipants	
        'int	
        fieldMapping(6) = (New TTXFieldMapping("FIFTHMONTH", "FifthMonthParticipants"))

        'SixMonthParticipants	
        'int	
        fieldMapping(7) = (New TTXFieldMapping("SIXTHMONTH", "SixMonthParticipants"))

        'SevenMonthParticipants	
        'int	
        fieldMapping(8) = (New TTXFieldMapping("SEVENTHMONTH", "SevenMonthParticipants"))

        'EighthMonthParticipants	
        'int	
        fieldMapping(9) = (New TTXFieldMapping("EIGHTMONTH", "EighthMonthParticipants"))

        'NinethMonthParticipants	
        'int	
        fieldMapping(10) = (New TTXFieldMapping("NINETHMONTH", "NinethMonthParticipants"))

        'TenthMonthParticipants	
        'int
        fieldMapping(11) = (New TTXFieldMapping("TENTHMONTH", "TenthMonthParticipants"))

        'ElevenMonthParticipants	
        'int	
        fieldMapping(12) = (New TTXFieldMapping("ELEVENTHMONTH", "ElevenMonthParticipants"))

        'TwelvethMonthParticipants	
        'int	
        fieldMapping(13) = (New TTXFieldMapping("TWELVEMONTH", "TwelvethMonthParticipants"))


        'ClinicID	
        fieldMapping(14) = (New TTXFieldMapping("ClinicID", "ClinicID"))

        'ClinicName	
        fieldMapping(15) = (New TTXFieldMapping("ClinicName", "ClinicName"))

        'AgencyID	
        fieldMapping(16) = (New TTXFieldMapping("AGENCYID", "AgencyID"))

        'AgencyName	
        fieldMapping(17) = (New TTXFieldMapping("AGENCYNAME", "AgencyName"))


        ' Assigned only after all 18 slots are filled, so the inherited member receives the
        ' complete set.
        TTXFieldMappings = fieldMapping


    End Sub
End Class
