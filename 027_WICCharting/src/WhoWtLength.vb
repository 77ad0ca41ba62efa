' Holds one weight-for-length LMS row: a length, a sex code, and the L, M and S parameters. The
' statistics calculator reads these by late binding when it interpolates at a given length.
' InitObject attaches a field mapping and loads the field values before it zeroes every property.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports "

Imports DRALENIA.BPDS

#End Region

Public Class WHOWtLength
    Inherits BusinessObject

#Region " Enumerations "

#End Region

#Region " Member Variables "

    Private mLengthCm As Double
    Private mGender As Integer
    Private mL As Double
    Private mM As Double
    Private mS As Double

#End Region

#Region " Constructors "

#End Region

#Region " Methods "

#End Region

#Region " Properties "

    ''' <summary>
    ''' HeightCm is stored in mLengthCm. The calculator scans rows by HeightCm, so rows must arrive
    ''' sorted ascending by this value.
    ''' </summary>
    Public Property HeightCm As Double
        Get
            HeightCm = mLengthCm
        End Get
        Set(ByVal Value As Double)
            mLengthCm = value
        End Set
    End Property

    Public Property Gender As Integer
        Get
            Gender = mGender
        End Get
        Set(ByVal Value As Integer)
            mGender = value
        End Set
    End Property

    Public Property L As Double
        Get
            L = mL
        End Get
        Set(ByVal Value As Double)
            mL = value
        End Set
    End Property

    Public Property M As Double
        Get
            M = mM
        End Get
        Set(ByVal Value As Double)
            mM = value
        End Set
    End Property

    Public Property S As Double
        Get
            S = mS
        End Get
        Set(ByVal Value As Double)
            mS = value
        End Set
    End Property

#End Region

#Region " Overriden Methods "

    Protected Overrides Sub InitObject()
        ' Fields
        Me.FieldMappings = Mapping.WtLengthMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        ' - Set the default values here...
        Me.HeightCm = 0
        Me.Gender = 0
        Me.L = 0
        Me.M = 0
        Me.S = 0
    End Sub

    ''' <summary>
    ''' Empty, so no range or sign is enforced on any field.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
