' Describes one column of report data. TTXReportDefinition.InitializeData renames the column found
' under PropertyName to TTXFieldName, or adds an empty TTXFieldName column and fills it from each
' item's property of that name. GetColumnOrdinals lists the TTXFieldName values in mapping order.
Namespace WIC.Reporting

    ''' <summary>
    ''' One field of a report table: the property (or data column) it is read from, the field name
    ''' the report's TTX definition gives it, and, for spreadsheet output, its caption, number
    ''' format and alignment.
    ''' </summary>
    Public Class TTXFieldMapping

        Private mPropertyName As String
        Private mTTXFieldName As String
        Private mCaption As String
        Private mFormat As String
        ''' <summary>
        ''' BottomLeft unless set, both here and as the constructor's optional argument.
        ''' </summary>
        Private mTextAlignment As System.Drawing.ContentAlignment = System.Drawing.ContentAlignment.BottomLeft

        Public Sub New()
        End Sub

        ''' <summary>
        ''' TTXFieldName comes first in the arguments, though PropertyName is stored first. Caption
        ''' and Format default to empty strings, not Nothing.
        ''' </summary>
        Public Sub New(ByVal TTXFieldName As String, ByVal PropertyName As String, Optional ByVal Caption As String = "", Optional ByVal Format As String = "", Optional ByVal TextAlignment As System.Drawing.ContentAlignment = System.Drawing.ContentAlignment.BottomLeft)
            mPropertyName = PropertyName
            mTTXFieldName = TTXFieldName
            mCaption = Caption
            mFormat = Format
            mTextAlignment = TextAlignment
        End Sub

        ''' <summary>
        ''' When this is empty or Nothing, InitializeData skips the lookup and adds the TTX column
        ''' without filling it from the items.
        ''' </summary>
        Public Property PropertyName() As String
            Get
                Return mPropertyName
            End Get
            Set(ByVal value As String)
                mPropertyName = value
            End Set
        End Property

        ''' <summary>
        ''' Also the column name that GetColumnOrdinals returns, in the order of the table mapping.
        ''' </summary>
        Public Property TTXFieldName() As String
            Get
                Return mTTXFieldName
            End Get
            Set(ByVal value As String)
                mTTXFieldName = value
            End Set
        End Property

        Public Property Caption() As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = value
            End Set
        End Property

        Public Property Format() As String
            Get
                Return mFormat
            End Get
            Set(ByVal value As String)
                mFormat = value
            End Set
        End Property

        Public Property TextAlignment() As System.Drawing.ContentAlignment
            Get
                Return mTextAlignment
            End Get
            Set(ByVal value As System.Drawing.ContentAlignment)
                mTextAlignment = value
            End Set
        End Property

    End Class

End Namespace
