' Kinds of plot point, each with display text in a Description attribute.
Imports System.ComponentModel

Public Enum PlotPointTypeEnum
    <Description("Unknown")> pptUnknown = 0
    <Description("Base Data")> pptBaseData = 1
    <Description("Measurement Data")> pptMeasurementData = 2
End Enum
