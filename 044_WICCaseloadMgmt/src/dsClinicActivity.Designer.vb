Option Strict Off
Option Explicit On

Partial Public Class dsClinicActivity
    Inherits Global.System.Data.DataSet
    
    Public Partial Class ClinicActivityDataTable
        Inherits Global.System.Data.TypedTableBase(Of ClinicActivityRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsClinicActivity = New dsClinicActivity
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ClinicActivityDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class StateClinicActivityDataTable
        Inherits Global.System.Data.TypedTableBase(Of StateClinicActivityRow)
        
        Private columnFOct As Global.System.Data.DataColumn
        
        Private columnFNov As Global.System.Data.DataColumn
        
        Private columnFDec As Global.System.Data.DataColumn
        
        Private columnFJan As Global.System.Data.DataColumn
        
        Private columnFFeb As Global.System.Data.DataColumn
        
        Private columnFMar As Global.System.Data.DataColumn
        
        Private columnFApr As Global.System.Data.DataColumn
        
        Private columnFMay As Global.System.Data.DataColumn
        
        Private columnFJun As Global.System.Data.DataColumn
        
        Private columnFJul As Global.System.Data.DataColumn
        
        Private columnFAug As Global.System.Data.DataColumn
        
        Private columnFSEP As Global.System.Data.DataColumn
        
        Private columnNOct As Global.System.Data.DataColumn
        
        Private columnNNov As Global.System.Data.DataColumn
        
        Private columnNDec As Global.System.Data.DataColumn
        
        Private columnNJan As Global.System.Data.DataColumn
        
        Private columnNFeb As Global.System.Data.DataColumn
        
        Private columnNMar As Global.System.Data.DataColumn
        
        Private columnNApr As Global.System.Data.DataColumn
        
        Private columnNMay As Global.System.Data.DataColumn
        
        Private columnNJun As Global.System.Data.DataColumn
        
        Private columnNJul As Global.System.Data.DataColumn
        
        Private columnNAug As Global.System.Data.DataColumn
        
        Private columnNSep As Global.System.Data.DataColumn
        
        Private columnSOct As Global.System.Data.DataColumn
        
        Private columnSNov As Global.System.Data.DataColumn
        
        Private columnSDec As Global.System.Data.DataColumn
        
        Private columnSJan As Global.System.Data.DataColumn
        
        Private columnSFeb As Global.System.Data.DataColumn
        
        Private columnSMar As Global.System.Data.DataColumn
        
        Private columnSApr As Global.System.Data.DataColumn
        
        Private columnSMay As Global.System.Data.DataColumn
        
        Private columnSJun As Global.System.Data.DataColumn
        
        Private columnSJul As Global.System.Data.DataColumn
        
        Private columnSAug As Global.System.Data.DataColumn
        
        Private columnSSep As Global.System.Data.DataColumn
        
        Private columnEOct As Global.System.Data.DataColumn
        
        Private columnENov As Global.System.Data.DataColumn
        
        Private columnEDec As Global.System.Data.DataColumn
        
        Private columnEJan As Global.System.Data.DataColumn
        
        Private columnEFeb As Global.System.Data.DataColumn
        
        Private columnEMar As Global.System.Data.DataColumn
        
        Private columnEApr As Global.System.Data.DataColumn
        
        Private columnEMay As Global.System.Data.DataColumn
        
        Private columnEJun As Global.System.Data.DataColumn
        
        Private columnEJul As Global.System.Data.DataColumn
        
        Private columnEAug As Global.System.Data.DataColumn
        
        Private columnESep As Global.System.Data.DataColumn
        
        Private columnTOct As Global.System.Data.DataColumn
        
        Private columnTNov As Global.System.Data.DataColumn
        
        Private columnTDec As Global.System.Data.DataColumn
        
        Private columnTJan As Global.System.Data.DataColumn
        
        Private columnTFeb As Global.System.Data.DataColumn
        
        Private columnTMar As Global.System.Data.DataColumn
        
        Private columnTApr As Global.System.Data.DataColumn
        
        Private columnTMay As Global.System.Data.DataColumn
        
        Private columnTJun As Global.System.Data.DataColumn
        
        Private columnTJul As Global.System.Data.DataColumn
        
        Private columnTAug As Global.System.Data.DataColumn
        
        Private columnTSep As Global.System.Data.DataColumn
        
        Private columnTIOct As Global.System.Data.DataColumn
        
        Private columnTINov As Global.System.Data.DataColumn
        
        Private columnTIDec As Global.System.Data.DataColumn
        
        Private columnTIJan As Global.System.Data.DataColumn
        
        Private columnTIFeb As Global.System.Data.DataColumn
        
        Private columnTIMar As Global.System.Data.DataColumn
        
        Private columnTIApr As Global.System.Data.DataColumn
        
        Private columnTIMay As Global.System.Data.DataColumn
        
        Private columnTIJun As Global.System.Data.DataColumn
        
        Private columnTIJUl As Global.System.Data.DataColumn
        
        Private columnTIAug As Global.System.Data.DataColumn
        
        Private columnTISep As Global.System.Data.DataColumn
        
        Private columnTOOct As Global.System.Data.DataColumn
        
        Private columnTONov As Global.System.Data.DataColumn
        
        Private columnTODec As Global.System.Data.DataColumn
        
        Private columnTOJan As Global.System.Data.DataColumn
        
        Private columnTOFeb As Global.System.Data.DataColumn
        
        Private columnTOMar As Global.System.Data.DataColumn
        
        Private columnTOApr As Global.System.Data.DataColumn
        
        Private columnTOMay As Global.System.Data.DataColumn
        
        Private columnTOJun As Global.System.Data.DataColumn
        
        Private columnTOJul As Global.System.Data.DataColumn
        
        Private columnTOAug As Global.System.Data.DataColumn
        
        Private columnTOSep As Global.System.Data.DataColumn
        
        Private columnAOct As Global.System.Data.DataColumn
        
        Private columnANov As Global.System.Data.DataColumn
        
        Private columnADec As Global.System.Data.DataColumn
        
        Private columnAJan As Global.System.Data.DataColumn
        
        Private columnAFeb As Global.System.Data.DataColumn
        
        Private columnAMar As Global.System.Data.DataColumn
        
        Private columnAApr As Global.System.Data.DataColumn
        
        Private columnAMay As Global.System.Data.DataColumn
        
        Private columnAJun As Global.System.Data.DataColumn
        
        Private columnAJul As Global.System.Data.DataColumn
        
        Private columnAAug As Global.System.Data.DataColumn
        
        Private columnASep As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "StateClinicActivity"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FNovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFNov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FJanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFJan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FFebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFFeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFMar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FAprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFApr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FMayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFMay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FJunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFJun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FJulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFJul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FAugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FSEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFSEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NNovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNNov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NDecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNDec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NJanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNJan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NFebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNFeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNMar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NAprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNApr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NMayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNMay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NJunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNJun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NJulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNJul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NAugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NSepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNSep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SOctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSOct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SJanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSJan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SFebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSFeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSMar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SAprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSApr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SMayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSMay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SJunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSJun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SJulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSJul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SAugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SSepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EOctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEOct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ENovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnENov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EDecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEDec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EJanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEJan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EFebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEFeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EAprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEApr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EMayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EJunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEJun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EJulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEJul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EAugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEAug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ESepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnESep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TNovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTNov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TJanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTJan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TFebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTFeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTMar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TAprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTApr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TMayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTMay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TJunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTJun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TJulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTJul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TAugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TSepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTSep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIOctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIOct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TINovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTINov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIDecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIDec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIJanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIJan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIFebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIFeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIMar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIAprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIApr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIMayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIMay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIJunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIJun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIJUlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIJUl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIAugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIAug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TISepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTISep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOOctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOOct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TONovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTONov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TODecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTODec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOJanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOJan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOFebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOFeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOMar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOAprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOApr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOMayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOMay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOJunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOJun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOJulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOJul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOAugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOAug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOSepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOSep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AOctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAOct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ANovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ADecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AJanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAJan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AFebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAFeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAMar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AAprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAApr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AMayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAMay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AJunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAJun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AJulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAJul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AAugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAAug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As StateClinicActivityRow
            Get
                Return CType(Me.Rows(index),StateClinicActivityRow)
            End Get
        End Property
        
        Public Event StateClinicActivityRowChanging As StateClinicActivityRowChangeEventHandler
        
        Public Event StateClinicActivityRowChanged As StateClinicActivityRowChangeEventHandler
        
        Public Event StateClinicActivityRowDeleting As StateClinicActivityRowChangeEventHandler
        
        Public Event StateClinicActivityRowDeleted As StateClinicActivityRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddStateClinicActivityRow(ByVal row As StateClinicActivityRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
