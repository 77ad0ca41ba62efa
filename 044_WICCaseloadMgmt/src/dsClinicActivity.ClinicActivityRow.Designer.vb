Option Strict Off
Option Explicit On

Partial Public Class dsClinicActivity
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StateClinicActivityDataTable
        Inherits Global.System.Data.TypedTableBase(Of StateClinicActivityRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsClinicActivity = New dsClinicActivity()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "StateClinicActivityDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClinicActivityRow
        Inherits Global.System.Data.DataRow
        
        Private tableClinicActivity As ClinicActivityDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClinicActivity = CType(Me.Table,ClinicActivityDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGENCYID() As String
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.AGENCYIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGENCYID' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.AGENCYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NAME' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERVICESITEID() As String
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.SERVICESITEIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERVICESITEID' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.SERVICESITEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERVICESITENAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.SERVICESITENAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERVICESITENAME' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.SERVICESITENAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.OCTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCT' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.OCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOV() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.NOVColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOV' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.NOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DECC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.DECCColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DECC' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.DECCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JAN() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.JANColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JAN' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.JANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FEB() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.FEBColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FEB' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.FEBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.MARColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAR' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.MARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APRIL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.APRILColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APRIL' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.APRILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAY() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.MAYColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAY' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.MAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUN() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.JUNColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUN' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.JUNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JULY() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.JULYColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JULY' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.JULYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUG() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.AUGColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUG' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.AUGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.SEPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEP' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.SEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.tableClinicActivity.FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FLAG' in table 'ClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicActivity.FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGENCYIDNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.AGENCYIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGENCYIDNull()
            Me(Me.tableClinicActivity.AGENCYIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNAMENull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNAMENull()
            Me(Me.tableClinicActivity.NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERVICESITEIDNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.SERVICESITEIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERVICESITEIDNull()
            Me(Me.tableClinicActivity.SERVICESITEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERVICESITENAMENull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.SERVICESITENAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERVICESITENAMENull()
            Me(Me.tableClinicActivity.SERVICESITENAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCTNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.OCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCTNull()
            Me(Me.tableClinicActivity.OCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOVNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.NOVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOVNull()
            Me(Me.tableClinicActivity.NOVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDECCNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.DECCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDECCNull()
            Me(Me.tableClinicActivity.DECCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJANNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.JANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJANNull()
            Me(Me.tableClinicActivity.JANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFEBNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.FEBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFEBNull()
            Me(Me.tableClinicActivity.FEBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMARNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.MARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMARNull()
            Me(Me.tableClinicActivity.MARColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPRILNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.APRILColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPRILNull()
            Me(Me.tableClinicActivity.APRILColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAYNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.MAYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAYNull()
            Me(Me.tableClinicActivity.MAYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJUNNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.JUNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJUNNull()
            Me(Me.tableClinicActivity.JUNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJULYNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.JULYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJULYNull()
            Me(Me.tableClinicActivity.JULYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUGNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.AUGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUGNull()
            Me(Me.tableClinicActivity.AUGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEPNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.SEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEPNull()
            Me(Me.tableClinicActivity.SEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFLAGNull() As Boolean
            Return Me.IsNull(Me.tableClinicActivity.FLAGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFLAGNull()
            Me(Me.tableClinicActivity.FLAGColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class StateClinicActivityRow
        Inherits Global.System.Data.DataRow
        
        Private tableStateClinicActivity As StateClinicActivityDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableStateClinicActivity = CType(Me.Table,StateClinicActivityDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOct() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FOctColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOct' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FOctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FNov() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FNovColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FNov' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FNovColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDec() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FDecColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDec' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FDecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FJan() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FJanColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FJan' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FJanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FFeb() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FFebColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FFeb' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FFebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FMar() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FMarColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FMar' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FMarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FApr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FAprColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FApr' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FAprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FMay() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FMayColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FMay' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FMayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FJun() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FJunColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FJun' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FJunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FJul() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FJulColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FJul' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FJulColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAug() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FAugColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAug' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FAugColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FSEP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.FSEPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FSEP' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.FSEPColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
