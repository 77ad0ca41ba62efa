Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
''' <summary>
''' Business object that represents things that are in common between 
''' WaitingList (an aggregate) and (WaitingListItem, included in WaitingLsitItems).
''' </summary>
Public Class WaitingListBase
    Inherits BusinessObject

#Region "New Properties"

    ''' <summary>
    ''' Protected so that each subclass's InitObject can reset these directly. Doing so also
    ''' bypasses the time-stripping in the AddedDate getter.
    ''' </summary>
    Protected mStateWicId As String
    Protected mAddedDate As Date
    Protected mIsAddedTime As Boolean
    Protected mHasCallPlaced As Boolean
    Protected mHasLetterSent As Boolean
    Protected mApplicationDate As Date
    Protected mPriority As String
    Protected mHasVocdocument As Boolean
    Protected mIsActivationNoticeQueued As Boolean

    Public Property IsActivationNoticeQueued() As Boolean
        Get
            Return mIsActivationNoticeQueued
        End Get
        Set(ByVal value As Boolean)
            mIsActivationNoticeQueued = value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the getter drops the time; the stored field keeps whatever the setter received.
    ''' </summary>
    Public Property AddedDate() As Date
        Get
            ' when retrieving data from db, there can be an actual time value, but only the date
            ' is populated into the object. We have to clear the time value before the object
            ' is used anywhere.
            Return CDate(mAddedDate.ToShortDateString)
        End Get
        Set(ByVal Value As Date)
            ' The time part is kept here, so comparisons on mAddedDate inside subclasses still
            ' see it.
            mAddedDate = Value
        End Set
    End Property

    Public Property IsAddedTime() As Boolean
        Get
            Return mIsAddedTime
        End Get
        Set(ByVal Value As Boolean)
            mIsAddedTime = Value
        End Set
    End Property

    Public Property HasCallPlaced() As Boolean
        Get
            Return mHasCallPlaced
        End Get
        Set(ByVal Value As Boolean)
            mHasCallPlaced = Value
        End Set
    End Property

    Public Property HasLetterSent() As Boolean
        Get
            Return mHasLetterSent
        End Get
        Set(ByVal Value As Boolean)
            mHasLetterSent = Value
        End Set
    End Property

    Public Property ApplicationDate() As Date
        Get
            Return mApplicationDate
        End Get
        Set(ByVal Value As Date)
            mApplicationDate = Value
        End Set
    End Property

    Public Property Priority() As String
        Get
            Return mPriority
        End Get
        Set(ByVal Value As String)
            mPriority = Value
        End Set
    End Property

    Public Property HasVocdocument() As Boolean
        Get
            Return mHasVocdocument
        End Get
        Set(ByVal Value As Boolean)
            mHasVocdocument = Value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Empty here. Each subclass assigns its own mapping and loads field values in its
    ''' override.
    ''' </summary>
    Protected Overrides Sub InitObject()
    End Sub

    Public Overrides Sub Verify()
    End Sub

    Public Sub New()
    End Sub
End Class
