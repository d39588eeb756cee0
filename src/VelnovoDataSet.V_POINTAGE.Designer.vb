Option Strict Off
Option Explicit On

Partial Public Class VelnovoDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class V_POINTAGEDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_POINTAGERow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property YEARSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYEARS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MONTHSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTHS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAYSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAYS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property H_POINTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnH_POINT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MIN_POINTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMIN_POINT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COD_REGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_REG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property JOUR1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnJOUR1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_POINTAGERow
            Get
                Return CType(Me.Rows(index),V_POINTAGERow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_POINTAGERowChanging As V_POINTAGERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_POINTAGERowChanged As V_POINTAGERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_POINTAGERowDeleting As V_POINTAGERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_POINTAGERowDeleted As V_POINTAGERowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddV_POINTAGERow(ByVal row As V_POINTAGERow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddV_POINTAGERow( _
                    ByVal COD_SOC As String,  _
                    ByVal LIB_SOC As String,  _
                    ByVal MAT_PERS As String,  _
                    ByVal NUM_CARTE As String,  _
                    ByVal NOM_PERS As String,  _
                    ByVal SEX_PERS As String,  _
                    ByVal COD_DEP As String,  _
                    ByVal LIB_DEP As String,  _
                    ByVal COD_SRV As String,  _
                    ByVal LIB_SRV As String,  _
                    ByVal CIN_PERS As String,  _
                    ByVal ACTIVE As String,  _
                    ByVal JOUR As String,  _
                    ByVal HEURE As String,  _
                    ByVal YEARS As String,  _
                    ByVal MONTHS As String,  _
                    ByVal DAYS As String,  _
                    ByVal H_POINT As String,  _
                    ByVal MIN_POINT As String,  _
                    ByVal COD_REG As String,  _
                    ByVal JOUR1 As Date) As V_POINTAGERow
            Dim rowV_POINTAGERow As V_POINTAGERow = CType(Me.NewRow,V_POINTAGERow)
            Dim columnValuesArray() As Object = New Object() {COD_SOC, LIB_SOC, MAT_PERS, NUM_CARTE, NOM_PERS, SEX_PERS, COD_DEP, LIB_DEP, COD_SRV, LIB_SRV, CIN_PERS, ACTIVE, JOUR, HEURE, YEARS, MONTHS, DAYS, H_POINT, MIN_POINT, COD_REG, JOUR1}
            rowV_POINTAGERow.ItemArray = columnValuesArray
            Me.Rows.Add(rowV_POINTAGERow)
            Return rowV_POINTAGERow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_POINTAGEDataTable = CType(MyBase.Clone,V_POINTAGEDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_POINTAGEDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCOD_SOC = MyBase.Columns("COD_SOC")
            Me.columnLIB_SOC = MyBase.Columns("LIB_SOC")
            Me.columnMAT_PERS = MyBase.Columns("MAT_PERS")
            Me.columnNUM_CARTE = MyBase.Columns("NUM_CARTE")
            Me.columnNOM_PERS = MyBase.Columns("NOM_PERS")
            Me.columnSEX_PERS = MyBase.Columns("SEX_PERS")
            Me.columnCOD_DEP = MyBase.Columns("COD_DEP")
            Me.columnLIB_DEP = MyBase.Columns("LIB_DEP")
            Me.columnCOD_SRV = MyBase.Columns("COD_SRV")
            Me.columnLIB_SRV = MyBase.Columns("LIB_SRV")
            Me.columnCIN_PERS = MyBase.Columns("CIN_PERS")
            Me.columnACTIVE = MyBase.Columns("ACTIVE")
            Me.columnJOUR = MyBase.Columns("JOUR")
            Me.columnHEURE = MyBase.Columns("HEURE")
            Me.columnYEARS = MyBase.Columns("YEARS")
            Me.columnMONTHS = MyBase.Columns("MONTHS")
            Me.columnDAYS = MyBase.Columns("DAYS")
            Me.columnH_POINT = MyBase.Columns("H_POINT")
            Me.columnMIN_POINT = MyBase.Columns("MIN_POINT")
            Me.columnCOD_REG = MyBase.Columns("COD_REG")
            Me.columnJOUR1 = MyBase.Columns("JOUR1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCOD_SOC = New Global.System.Data.DataColumn("COD_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SOC)
            Me.columnLIB_SOC = New Global.System.Data.DataColumn("LIB_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_SOC)
            Me.columnMAT_PERS = New Global.System.Data.DataColumn("MAT_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAT_PERS)
            Me.columnNUM_CARTE = New Global.System.Data.DataColumn("NUM_CARTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_CARTE)
            Me.columnNOM_PERS = New Global.System.Data.DataColumn("NOM_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOM_PERS)
            Me.columnSEX_PERS = New Global.System.Data.DataColumn("SEX_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEX_PERS)
            Me.columnCOD_DEP = New Global.System.Data.DataColumn("COD_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_DEP)
            Me.columnLIB_DEP = New Global.System.Data.DataColumn("LIB_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_DEP)
            Me.columnCOD_SRV = New Global.System.Data.DataColumn("COD_SRV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SRV)
            Me.columnLIB_SRV = New Global.System.Data.DataColumn("LIB_SRV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_SRV)
            Me.columnCIN_PERS = New Global.System.Data.DataColumn("CIN_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCIN_PERS)
            Me.columnACTIVE = New Global.System.Data.DataColumn("ACTIVE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVE)
            Me.columnJOUR = New Global.System.Data.DataColumn("JOUR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJOUR)
            Me.columnHEURE = New Global.System.Data.DataColumn("HEURE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEURE)
            Me.columnYEARS = New Global.System.Data.DataColumn("YEARS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYEARS)
            Me.columnMONTHS = New Global.System.Data.DataColumn("MONTHS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTHS)
            Me.columnDAYS = New Global.System.Data.DataColumn("DAYS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAYS)
            Me.columnH_POINT = New Global.System.Data.DataColumn("H_POINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnH_POINT)
            Me.columnMIN_POINT = New Global.System.Data.DataColumn("MIN_POINT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIN_POINT)
            Me.columnCOD_REG = New Global.System.Data.DataColumn("COD_REG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_REG)
            Me.columnJOUR1 = New Global.System.Data.DataColumn("JOUR1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJOUR1)
            Me.columnCOD_SOC.AllowDBNull = false
            Me.columnCOD_SOC.MaxLength = 4
            Me.columnLIB_SOC.AllowDBNull = false
            Me.columnLIB_SOC.MaxLength = 60
            Me.columnMAT_PERS.AllowDBNull = false
            Me.columnMAT_PERS.MaxLength = 10
            Me.columnNUM_CARTE.MaxLength = 10
            Me.columnNOM_PERS.MaxLength = 81
            Me.columnSEX_PERS.MaxLength = 1
            Me.columnCOD_DEP.AllowDBNull = false
            Me.columnCOD_DEP.MaxLength = 4
            Me.columnLIB_DEP.MaxLength = 60
            Me.columnCOD_SRV.AllowDBNull = false
            Me.columnCOD_SRV.MaxLength = 6
            Me.columnLIB_SRV.MaxLength = 60
            Me.columnCIN_PERS.MaxLength = 20
            Me.columnACTIVE.MaxLength = 1
            Me.columnJOUR.MaxLength = 8
            Me.columnHEURE.MaxLength = 5
            Me.columnYEARS.AllowDBNull = false
            Me.columnYEARS.MaxLength = 4
            Me.columnMONTHS.AllowDBNull = false
            Me.columnMONTHS.MaxLength = 2
            Me.columnDAYS.AllowDBNull = false
            Me.columnDAYS.MaxLength = 2
            Me.columnH_POINT.AllowDBNull = false
            Me.columnH_POINT.MaxLength = 2
            Me.columnMIN_POINT.AllowDBNull = false
            Me.columnMIN_POINT.MaxLength = 2
            Me.columnCOD_REG.MaxLength = 4
            Me.columnJOUR1.Caption = "JOUR"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewV_POINTAGERow() As V_POINTAGERow
            Return CType(Me.NewRow,V_POINTAGERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_POINTAGERow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_POINTAGERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent V_POINTAGERowChanged(Me, New V_POINTAGERowChangeEvent(CType(e.Row,V_POINTAGERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent V_POINTAGERowChanging(Me, New V_POINTAGERowChangeEvent(CType(e.Row,V_POINTAGERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent V_POINTAGERowDeleted(Me, New V_POINTAGERowChangeEvent(CType(e.Row,V_POINTAGERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent V_POINTAGERowDeleting(Me, New V_POINTAGERowChangeEvent(CType(e.Row,V_POINTAGERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveV_POINTAGERow(ByVal row As V_POINTAGERow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As VelnovoDataSet = New VelnovoDataSet()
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
            attribute2.FixedValue = "V_POINTAGEDataTable"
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
    Partial Public Class DEPARTEMENTRow
        Inherits Global.System.Data.DataRow
        
        Private tableDEPARTEMENT As DEPARTEMENTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDEPARTEMENT = CType(Me.Table,DEPARTEMENTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_SOC() As String
            Get
                Return CType(Me(Me.tableDEPARTEMENT.COD_SOCColumn),String)
            End Get
            Set
                Me(Me.tableDEPARTEMENT.COD_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_DEP() As String
            Get
                Return CType(Me(Me.tableDEPARTEMENT.COD_DEPColumn),String)
            End Get
            Set
                Me(Me.tableDEPARTEMENT.COD_DEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LIB_DEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDEPARTEMENT.LIB_DEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LIB_DEP' in table 'DEPARTEMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDEPARTEMENT.LIB_DEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ABR_DEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDEPARTEMENT.ABR_DEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ABR_DEP' in table 'DEPARTEMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDEPARTEMENT.ABR_DEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ANAL_DEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDEPARTEMENT.ANAL_DEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ANAL_DEP' in table 'DEPARTEMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDEPARTEMENT.ANAL_DEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PRD_DEP() As String
            Get
                Return CType(Me(Me.tableDEPARTEMENT.PRD_DEPColumn),String)
            End Get
            Set
                Me(Me.tableDEPARTEMENT.PRD_DEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EFF_DEP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDEPARTEMENT.EFF_DEPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EFF_DEP' in table 'DEPARTEMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDEPARTEMENT.EFF_DEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_CLI() As String
            Get
                Try 
                    Return CType(Me(Me.tableDEPARTEMENT.COD_CLIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_CLI' in table 'DEPARTEMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDEPARTEMENT.COD_CLIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_TVA() As String
            Get
                Try 
                    Return CType(Me(Me.tableDEPARTEMENT.COD_TVAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_TVA' in table 'DEPARTEMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDEPARTEMENT.COD_TVAColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
