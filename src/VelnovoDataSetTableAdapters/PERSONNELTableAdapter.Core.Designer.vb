Option Strict Off
Option Explicit On

Namespace VelnovoDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class PERSONNELTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.OracleClient.OracleDataAdapter
        
        Private _connection As Global.System.Data.OracleClient.OracleConnection
        
        Private _commandCollection() As Global.System.Data.OracleClient.OracleCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.OracleClient.OracleDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.OracleClient.OracleConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.OracleClient.OracleCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.OracleClient.OracleCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.OracleClient.OracleDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "PERSONNEL"
            tableMapping.ColumnMappings.Add("COD_SOC", "COD_SOC")
            tableMapping.ColumnMappings.Add("MAT_PERS", "MAT_PERS")
            tableMapping.ColumnMappings.Add("NOM_PERS", "NOM_PERS")
            tableMapping.ColumnMappings.Add("PRN_PERS", "PRN_PERS")
            tableMapping.ColumnMappings.Add("CIN_PERS", "CIN_PERS")
            tableMapping.ColumnMappings.Add("SEX_PERS", "SEX_PERS")
            tableMapping.ColumnMappings.Add("DATE_NAIS", "DATE_NAIS")
            tableMapping.ColumnMappings.Add("LIEU_NAIS", "LIEU_NAIS")
            tableMapping.ColumnMappings.Add("DATE_ENTR", "DATE_ENTR")
            tableMapping.ColumnMappings.Add("DATE_EMB", "DATE_EMB")
            tableMapping.ColumnMappings.Add("DATE_TIT", "DATE_TIT")
            tableMapping.ColumnMappings.Add("COD_NAT", "COD_NAT")
            tableMapping.ColumnMappings.Add("ACTIVE", "ACTIVE")
            tableMapping.ColumnMappings.Add("COD_AFF", "COD_AFF")
            tableMapping.ColumnMappings.Add("RETR_TYPE", "RETR_TYPE")
            tableMapping.ColumnMappings.Add("RETR_NUM", "RETR_NUM")
            tableMapping.ColumnMappings.Add("ADR_RUE", "ADR_RUE")
            tableMapping.ColumnMappings.Add("ADR_VIL", "ADR_VIL")
            tableMapping.ColumnMappings.Add("ADR_CDP", "ADR_CDP")
            tableMapping.ColumnMappings.Add("ADR_PAY", "ADR_PAY")
            tableMapping.ColumnMappings.Add("ADR_TEL", "ADR_TEL")
            tableMapping.ColumnMappings.Add("DATE_SF", "DATE_SF")
            tableMapping.ColumnMappings.Add("COD_SF", "COD_SF")
            tableMapping.ColumnMappings.Add("NBR_ENF", "NBR_ENF")
            tableMapping.ColumnMappings.Add("CHARG_ENF", "CHARG_ENF")
            tableMapping.ColumnMappings.Add("CHEF_FAM", "CHEF_FAM")
            tableMapping.ColumnMappings.Add("COD_PAY", "COD_PAY")
            tableMapping.ColumnMappings.Add("COD_BNQ", "COD_BNQ")
            tableMapping.ColumnMappings.Add("RIB", "RIB")
            tableMapping.ColumnMappings.Add("COD_DEP", "COD_DEP")
            tableMapping.ColumnMappings.Add("COD_SRV", "COD_SRV")
            tableMapping.ColumnMappings.Add("COD_FONC", "COD_FONC")
            tableMapping.ColumnMappings.Add("COD_QUAL", "COD_QUAL")
            tableMapping.ColumnMappings.Add("TAUX_CONGE", "TAUX_CONGE")
            tableMapping.ColumnMappings.Add("COD_STATUT", "COD_STATUT")
            tableMapping.ColumnMappings.Add("COD_GRILLE", "COD_GRILLE")
            tableMapping.ColumnMappings.Add("COD_GRAD", "COD_GRAD")
            tableMapping.ColumnMappings.Add("COD_ECH", "COD_ECH")
            tableMapping.ColumnMappings.Add("REGIME", "REGIME")
            tableMapping.ColumnMappings.Add("DATE_SORT", "DATE_SORT")
            tableMapping.ColumnMappings.Add("ASS_AFF", "ASS_AFF")
            tableMapping.ColumnMappings.Add("ASS_NUM", "ASS_NUM")
            tableMapping.ColumnMappings.Add("CAVIS_AFF", "CAVIS_AFF")
            tableMapping.ColumnMappings.Add("MNT_BRUT", "MNT_BRUT")
            tableMapping.ColumnMappings.Add("NOM_PERS_A", "NOM_PERS_A")
            tableMapping.ColumnMappings.Add("PRN_PERS_A", "PRN_PERS_A")
            tableMapping.ColumnMappings.Add("FIN_CONTRAT", "FIN_CONTRAT")
            tableMapping.ColumnMappings.Add("COD_CONV", "COD_CONV")
            tableMapping.ColumnMappings.Add("MNT_NET", "MNT_NET")
            tableMapping.ColumnMappings.Add("ECHELLE", "ECHELLE")
            tableMapping.ColumnMappings.Add("FOND_SOCIAL", "FOND_SOCIAL")
            tableMapping.ColumnMappings.Add("DATE_AVN", "DATE_AVN")
            tableMapping.ColumnMappings.Add("COD_UNITE", "COD_UNITE")
            tableMapping.ColumnMappings.Add("COD_DEPART", "COD_DEPART")
            tableMapping.ColumnMappings.Add("MAT_CHEF", "MAT_CHEF")
            tableMapping.ColumnMappings.Add("NB_PAIE", "NB_PAIE")
            tableMapping.ColumnMappings.Add("COD_DOMICIL", "COD_DOMICIL")
            tableMapping.ColumnMappings.Add("COD_CAD", "COD_CAD")
            tableMapping.ColumnMappings.Add("TAUX_IMPOT", "TAUX_IMPOT")
            tableMapping.ColumnMappings.Add("DATE_DEL", "DATE_DEL")
            tableMapping.ColumnMappings.Add("COL_AFF", "COL_AFF")
            tableMapping.ColumnMappings.Add("COL_TAUX", "COL_TAUX")
            tableMapping.ColumnMappings.Add("CHAHRIA", "CHAHRIA")
            tableMapping.ColumnMappings.Add("DATE_FIN_AVAN", "DATE_FIN_AVAN")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.InsertCommand = New Global.System.Data.OracleClient.OracleCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO PERSONNEL (COD_SOC, MAT_PERS, NOM_PERS, PRN_PERS, CIN_PERS, SEX_PERS"& _ 
                ", DATE_NAIS, LIEU_NAIS, DATE_ENTR, DATE_EMB, DATE_TIT, COD_NAT, ACTIVE, COD_AFF,"& _ 
                " RETR_TYPE, RETR_NUM, ADR_RUE, ADR_VIL, ADR_CDP, ADR_PAY, ADR_TEL, DATE_SF, COD_"& _ 
                "SF, NBR_ENF, CHARG_ENF, CHEF_FAM, COD_PAY, COD_BNQ, RIB, COD_DEP, COD_SRV, COD_F"& _ 
                "ONC, COD_QUAL, TAUX_CONGE, COD_STATUT, COD_GRILLE, COD_GRAD, COD_ECH, REGIME, DA"& _ 
                "TE_SORT, ASS_AFF, ASS_NUM, CAVIS_AFF, MNT_BRUT, NOM_PERS_A, PRN_PERS_A, FIN_CONT"& _ 
                "RAT, COD_CONV, MNT_NET, ECHELLE, FOND_SOCIAL, DATE_AVN, COD_UNITE, COD_DEPART, M"& _ 
                "AT_CHEF, NB_PAIE, COD_DOMICIL, COD_CAD, TAUX_IMPOT, DATE_DEL, COL_AFF, COL_TAUX,"& _ 
                " CHAHRIA, DATE_FIN_AVAN) VALUES (:COD_SOC, :MAT_PERS, :NOM_PERS, :PRN_PERS, :CIN"& _ 
                "_PERS, :SEX_PERS, :DATE_NAIS, :LIEU_NAIS, :DATE_ENTR, :DATE_EMB, :DATE_TIT, :COD"& _ 
                "_NAT, :ACTIVE, :COD_AFF, :RETR_TYPE, :RETR_NUM, :ADR_RUE, :ADR_VIL, :ADR_CDP, :A"& _ 
                "DR_PAY, :ADR_TEL, :DATE_SF, :COD_SF, :NBR_ENF, :CHARG_ENF, :CHEF_FAM, :COD_PAY, "& _ 
                ":COD_BNQ, :RIB, :COD_DEP, :COD_SRV, :COD_FONC, :COD_QUAL, :TAUX_CONGE, :COD_STAT"& _ 
                "UT, :COD_GRILLE, :COD_GRAD, :COD_ECH, :REGIME, :DATE_SORT, :ASS_AFF, :ASS_NUM, :"& _ 
                "CAVIS_AFF, :MNT_BRUT, :NOM_PERS_A, :PRN_PERS_A, :FIN_CONTRAT, :COD_CONV, :MNT_NE"& _ 
                "T, :ECHELLE, :FOND_SOCIAL, :DATE_AVN, :COD_UNITE, :COD_DEPART, :MAT_CHEF, :NB_PA"& _ 
                "IE, :COD_DOMICIL, :COD_CAD, :TAUX_IMPOT, :DATE_DEL, :COL_AFF, :COL_TAUX, :CHAHRI"& _ 
                "A, :DATE_FIN_AVAN)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_SOC", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("MAT_PERS", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("NOM_PERS", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("PRN_PERS", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("CIN_PERS", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("SEX_PERS", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("DATE_NAIS", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("LIEU_NAIS", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("DATE_ENTR", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("DATE_EMB", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("DATE_TIT", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_NAT", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("ACTIVE", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_AFF", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("RETR_TYPE", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("RETR_NUM", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("ADR_RUE", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("ADR_VIL", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("ADR_CDP", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("ADR_PAY", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("ADR_TEL", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("DATE_SF", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_SF", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("NBR_ENF", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("CHARG_ENF", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("CHEF_FAM", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_PAY", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_BNQ", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("RIB", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_DEP", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_SRV", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_FONC", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_QUAL", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("TAUX_CONGE", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_STATUT", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_GRILLE", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_GRAD", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_ECH", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("REGIME", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("DATE_SORT", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("ASS_AFF", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("ASS_NUM", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("CAVIS_AFF", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("MNT_BRUT", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("NOM_PERS_A", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("PRN_PERS_A", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("FIN_CONTRAT", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_CONV", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("MNT_NET", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("ECHELLE", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("FOND_SOCIAL", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("DATE_AVN", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_UNITE", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_DEPART", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("MAT_CHEF", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("NB_PAIE", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_DOMICIL", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COD_CAD", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("TAUX_IMPOT", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("DATE_DEL", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COL_AFF", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("COL_TAUX", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("CHAHRIA", Global.System.DBNull.Value)
            Me._adapter.InsertCommand.Parameters.AddWithValue("DATE_FIN_AVAN", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand = New Global.System.Data.OracleClient.OracleCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE PERSONNEL SET COD_SOC = :COD_SOC, MAT_PERS = :MAT_PERS, NOM_PERS = :NOM_P"& _ 
                "ERS, PRN_PERS = :PRN_PERS, CIN_PERS = :CIN_PERS, SEX_PERS = :SEX_PERS, DATE_NAIS"& _ 
                " = :DATE_NAIS, LIEU_NAIS = :LIEU_NAIS, DATE_ENTR = :DATE_ENTR, DATE_EMB = :DATE_"& _ 
                "EMB, DATE_TIT = :DATE_TIT, COD_NAT = :COD_NAT, ACTIVE = :ACTIVE, COD_AFF = :COD_"& _ 
                "AFF, RETR_TYPE = :RETR_TYPE, RETR_NUM = :RETR_NUM, ADR_RUE = :ADR_RUE, ADR_VIL ="& _ 
                " :ADR_VIL, ADR_CDP = :ADR_CDP, ADR_PAY = :ADR_PAY, ADR_TEL = :ADR_TEL, DATE_SF ="& _ 
                " :DATE_SF, COD_SF = :COD_SF, NBR_ENF = :NBR_ENF, CHARG_ENF = :CHARG_ENF, CHEF_FA"& _ 
                "M = :CHEF_FAM, COD_PAY = :COD_PAY, COD_BNQ = :COD_BNQ, RIB = :RIB, COD_DEP = :CO"& _ 
                "D_DEP, COD_SRV = :COD_SRV, COD_FONC = :COD_FONC, COD_QUAL = :COD_QUAL, TAUX_CONG"& _ 
                "E = :TAUX_CONGE, COD_STATUT = :COD_STATUT, COD_GRILLE = :COD_GRILLE, COD_GRAD = "& _ 
                ":COD_GRAD, COD_ECH = :COD_ECH, REGIME = :REGIME, DATE_SORT = :DATE_SORT, ASS_AFF"& _ 
                " = :ASS_AFF, ASS_NUM = :ASS_NUM, CAVIS_AFF = :CAVIS_AFF, MNT_BRUT = :MNT_BRUT, N"& _ 
                "OM_PERS_A = :NOM_PERS_A, PRN_PERS_A = :PRN_PERS_A, FIN_CONTRAT = :FIN_CONTRAT, C"& _ 
                "OD_CONV = :COD_CONV, MNT_NET = :MNT_NET, ECHELLE = :ECHELLE, FOND_SOCIAL = :FOND"& _ 
                "_SOCIAL, DATE_AVN = :DATE_AVN, COD_UNITE = :COD_UNITE, COD_DEPART = :COD_DEPART,"& _ 
                " MAT_CHEF = :MAT_CHEF, NB_PAIE = :NB_PAIE, COD_DOMICIL = :COD_DOMICIL, COD_CAD ="& _ 
                " :COD_CAD, TAUX_IMPOT = :TAUX_IMPOT, DATE_DEL = :DATE_DEL, COL_AFF = :COL_AFF, C"& _ 
                "OL_TAUX = :COL_TAUX, CHAHRIA = :CHAHRIA, DATE_FIN_AVAN = :DATE_FIN_AVAN WHERE (("& _ 
                "COD_SOC = :Original_COD_SOC) AND (MAT_PERS = :Original_MAT_PERS) AND ((:IsNull_N"& _ 
                "OM_PERS = 1 AND NOM_PERS IS NULL) OR (NOM_PERS = :Original_NOM_PERS)) AND ((:IsN"& _ 
                "ull_PRN_PERS = 1 AND PRN_PERS IS NULL) OR (PRN_PERS = :Original_PRN_PERS)) AND ("& _ 
                "(:IsNull_CIN_PERS = 1 AND CIN_PERS IS NULL) OR (CIN_PERS = :Original_CIN_PERS)) "& _ 
                "AND ((:IsNull_SEX_PERS = 1 AND SEX_PERS IS NULL) OR (SEX_PERS = :Original_SEX_PE"& _ 
                "RS)) AND ((:IsNull_DATE_NAIS = 1 AND DATE_NAIS IS NULL) OR (DATE_NAIS = :Origina"& _ 
                "l_DATE_NAIS)) AND ((:IsNull_LIEU_NAIS = 1 AND LIEU_NAIS IS NULL) OR (LIEU_NAIS ="& _ 
                " :Original_LIEU_NAIS)) AND ((:IsNull_DATE_ENTR = 1 AND DATE_ENTR IS NULL) OR (DA"& _ 
                "TE_ENTR = :Original_DATE_ENTR)) AND ((:IsNull_DATE_EMB = 1 AND DATE_EMB IS NULL)"& _ 
                " OR (DATE_EMB = :Original_DATE_EMB)) AND ((:IsNull_DATE_TIT = 1 AND DATE_TIT IS "& _ 
                "NULL) OR (DATE_TIT = :Original_DATE_TIT)) AND (COD_NAT = :Original_COD_NAT) AND "& _ 
                "(ACTIVE = :Original_ACTIVE) AND (COD_AFF = :Original_COD_AFF) AND (RETR_TYPE = :"& _ 
                "Original_RETR_TYPE) AND ((:IsNull_RETR_NUM = 1 AND RETR_NUM IS NULL) OR (RETR_NU"& _ 
                "M = :Original_RETR_NUM)) AND ((:IsNull_ADR_RUE = 1 AND ADR_RUE IS NULL) OR (ADR_"& _ 
                "RUE = :Original_ADR_RUE)) AND ((:IsNull_ADR_VIL = 1 AND ADR_VIL IS NULL) OR (ADR"& _ 
                "_VIL = :Original_ADR_VIL)) AND ((:IsNull_ADR_CDP = 1 AND ADR_CDP IS NULL) OR (AD"& _ 
                "R_CDP = :Original_ADR_CDP)) AND ((:IsNull_ADR_PAY = 1 AND ADR_PAY IS NULL) OR (A"& _ 
                "DR_PAY = :Original_ADR_PAY)) AND ((:IsNull_ADR_TEL = 1 AND ADR_TEL IS NULL) OR ("& _ 
                "ADR_TEL = :Original_ADR_TEL)) AND ((:IsNull_DATE_SF = 1 AND DATE_SF IS NULL) OR "& _ 
                "(DATE_SF = :Original_DATE_SF)) AND (COD_SF = :Original_COD_SF) AND ((:IsNull_NBR"& _ 
                "_ENF = 1 AND NBR_ENF IS NULL) OR (NBR_ENF = :Original_NBR_ENF)) AND ((:IsNull_CH"& _ 
                "ARG_ENF = 1 AND CHARG_ENF IS NULL) OR (CHARG_ENF = :Original_CHARG_ENF)) AND (CH"& _ 
                "EF_FAM = :Original_CHEF_FAM) AND (COD_PAY = :Original_COD_PAY) AND ((:IsNull_COD"& _ 
                "_BNQ = 1 AND COD_BNQ IS NULL) OR (COD_BNQ = :Original_COD_BNQ)) AND ((:IsNull_RI"& _ 
                "B = 1 AND RIB IS NULL) OR (RIB = :Original_RIB)) AND (COD_DEP = :Original_COD_DE"& _ 
                "P) AND (COD_SRV = :Original_COD_SRV) AND (COD_FONC = :Original_COD_FONC) AND (CO"& _ 
                "D_QUAL = :Original_COD_QUAL) AND (TAUX_CONGE = :Original_TAUX_CONGE) AND (COD_ST"& _ 
                "ATUT = :Original_COD_STATUT) AND (COD_GRILLE = :Original_COD_GRILLE) AND (COD_GR"& _ 
                "AD = :Original_COD_GRAD) AND (COD_ECH = :Original_COD_ECH) AND (REGIME = :Origin"& _ 
                "al_REGIME) AND ((:IsNull_DATE_SORT = 1 AND DATE_SORT IS NULL) OR (DATE_SORT = :O"& _ 
                "riginal_DATE_SORT)) AND ((:IsNull_ASS_AFF = 1 AND ASS_AFF IS NULL) OR (ASS_AFF ="& _ 
                " :Original_ASS_AFF)) AND ((:IsNull_ASS_NUM = 1 AND ASS_NUM IS NULL) OR (ASS_NUM "& _ 
                "= :Original_ASS_NUM)) AND ((:IsNull_CAVIS_AFF = 1 AND CAVIS_AFF IS NULL) OR (CAV"& _ 
                "IS_AFF = :Original_CAVIS_AFF)) AND ((:IsNull_MNT_BRUT = 1 AND MNT_BRUT IS NULL) "& _ 
                "OR (MNT_BRUT = :Original_MNT_BRUT)) AND ((:IsNull_NOM_PERS_A = 1 AND NOM_PERS_A "& _ 
                "IS NULL) OR (NOM_PERS_A = :Original_NOM_PERS_A)) AND ((:IsNull_PRN_PERS_A = 1 AN"& _ 
                "D PRN_PERS_A IS NULL) OR (PRN_PERS_A = :Original_PRN_PERS_A)) AND ((:IsNull_FIN_"& _ 
                "CONTRAT = 1 AND FIN_CONTRAT IS NULL) OR (FIN_CONTRAT = :Original_FIN_CONTRAT)) A"& _ 
                "ND ((:IsNull_COD_CONV = 1 AND COD_CONV IS NULL) OR (COD_CONV = :Original_COD_CON"& _ 
                "V)) AND ((:IsNull_MNT_NET = 1 AND MNT_NET IS NULL) OR (MNT_NET = :Original_MNT_N"& _ 
                "ET)) AND ((:IsNull_ECHELLE = 1 AND ECHELLE IS NULL) OR (ECHELLE = :Original_ECHE"& _ 
                "LLE)) AND ((:IsNull_FOND_SOCIAL = 1 AND FOND_SOCIAL IS NULL) OR (FOND_SOCIAL = :"& _ 
                "Original_FOND_SOCIAL)) AND ((:IsNull_DATE_AVN = 1 AND DATE_AVN IS NULL) OR (DATE"& _ 
                "_AVN = :Original_DATE_AVN)) AND ((:IsNull_COD_UNITE = 1 AND COD_UNITE IS NULL) O"& _ 
                "R (COD_UNITE = :Original_COD_UNITE)) AND ((:IsNull_COD_DEPART = 1 AND COD_DEPART"& _ 
                " IS NULL) OR (COD_DEPART = :Original_COD_DEPART)) AND ((:IsNull_MAT_CHEF = 1 AND"& _ 
                " MAT_CHEF IS NULL) OR (MAT_CHEF = :Original_MAT_CHEF)) AND ((:IsNull_NB_PAIE = 1"& _ 
                " AND NB_PAIE IS NULL) OR (NB_PAIE = :Original_NB_PAIE)) AND ((:IsNull_COD_DOMICI"& _ 
                "L = 1 AND COD_DOMICIL IS NULL) OR (COD_DOMICIL = :Original_COD_DOMICIL)) AND ((:"& _ 
                "IsNull_COD_CAD = 1 AND COD_CAD IS NULL) OR (COD_CAD = :Original_COD_CAD)) AND (("& _ 
                ":IsNull_TAUX_IMPOT = 1 AND TAUX_IMPOT IS NULL) OR (TAUX_IMPOT = :Original_TAUX_I"& _ 
                "MPOT)) AND ((:IsNull_DATE_DEL = 1 AND DATE_DEL IS NULL) OR (DATE_DEL = :Original"& _ 
                "_DATE_DEL)) AND ((:IsNull_COL_AFF = 1 AND COL_AFF IS NULL) OR (COL_AFF = :Origin"& _ 
                "al_COL_AFF)) AND ((:IsNull_COL_TAUX = 1 AND COL_TAUX IS NULL) OR (COL_TAUX = :Or"& _ 
                "iginal_COL_TAUX)) AND ((:IsNull_CHAHRIA = 1 AND CHAHRIA IS NULL) OR (CHAHRIA = :"& _ 
                "Original_CHAHRIA)) AND ((:IsNull_DATE_FIN_AVAN = 1 AND DATE_FIN_AVAN IS NULL) OR"& _ 
                " (DATE_FIN_AVAN = :Original_DATE_FIN_AVAN)))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_SOC", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("MAT_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("NOM_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("PRN_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("CIN_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("SEX_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("DATE_NAIS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("LIEU_NAIS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("DATE_ENTR", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("DATE_EMB", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("DATE_TIT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_NAT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("ACTIVE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("RETR_TYPE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("RETR_NUM", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("ADR_RUE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("ADR_VIL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("ADR_CDP", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("ADR_PAY", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("ADR_TEL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("DATE_SF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_SF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("NBR_ENF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("CHARG_ENF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("CHEF_FAM", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_PAY", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_BNQ", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("RIB", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_DEP", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_SRV", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_FONC", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_QUAL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("TAUX_CONGE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_STATUT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_GRILLE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_GRAD", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_ECH", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("REGIME", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("DATE_SORT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("ASS_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("ASS_NUM", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("CAVIS_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("MNT_BRUT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("NOM_PERS_A", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("PRN_PERS_A", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("FIN_CONTRAT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_CONV", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("MNT_NET", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("ECHELLE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("FOND_SOCIAL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("DATE_AVN", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_UNITE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_DEPART", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("MAT_CHEF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("NB_PAIE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_DOMICIL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COD_CAD", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("TAUX_IMPOT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("DATE_DEL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COL_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("COL_TAUX", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("CHAHRIA", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("DATE_FIN_AVAN", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_SOC", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_MAT_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_NOM_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_NOM_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_PRN_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_PRN_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_CIN_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_CIN_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_SEX_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_SEX_PERS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_DATE_NAIS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_DATE_NAIS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_LIEU_NAIS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_LIEU_NAIS", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_DATE_ENTR", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_DATE_ENTR", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_DATE_EMB", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_DATE_EMB", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_DATE_TIT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_DATE_TIT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_NAT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_ACTIVE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_RETR_TYPE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_RETR_NUM", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_RETR_NUM", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_ADR_RUE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_ADR_RUE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_ADR_VIL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_ADR_VIL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_ADR_CDP", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_ADR_CDP", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_ADR_PAY", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_ADR_PAY", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_ADR_TEL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_ADR_TEL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_DATE_SF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_DATE_SF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_SF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_NBR_ENF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_NBR_ENF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_CHARG_ENF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_CHARG_ENF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_CHEF_FAM", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_PAY", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_COD_BNQ", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_BNQ", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_RIB", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_RIB", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_DEP", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_SRV", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_FONC", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_QUAL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_TAUX_CONGE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_STATUT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_GRILLE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_GRAD", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_ECH", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_REGIME", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_DATE_SORT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_DATE_SORT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_ASS_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_ASS_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_ASS_NUM", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_ASS_NUM", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_CAVIS_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_CAVIS_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_MNT_BRUT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_MNT_BRUT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_NOM_PERS_A", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_NOM_PERS_A", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_PRN_PERS_A", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_PRN_PERS_A", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_FIN_CONTRAT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_FIN_CONTRAT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_COD_CONV", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_CONV", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_MNT_NET", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_MNT_NET", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_ECHELLE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_ECHELLE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_FOND_SOCIAL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_FOND_SOCIAL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_DATE_AVN", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_DATE_AVN", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_COD_UNITE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_UNITE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_COD_DEPART", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_DEPART", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_MAT_CHEF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_MAT_CHEF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_NB_PAIE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_NB_PAIE", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_COD_DOMICIL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_DOMICIL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_COD_CAD", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COD_CAD", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_TAUX_IMPOT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_TAUX_IMPOT", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_DATE_DEL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_DATE_DEL", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_COL_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COL_AFF", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_COL_TAUX", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_COL_TAUX", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_CHAHRIA", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_CHAHRIA", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("IsNull_DATE_FIN_AVAN", Global.System.DBNull.Value)
            Me._adapter.UpdateCommand.Parameters.AddWithValue("Original_DATE_FIN_AVAN", Global.System.DBNull.Value)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.OracleClient.OracleConnection()
            Me._connection.ConnectionString = Global.StaffManager.My.MySettings.Default.ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.OracleClient.OracleCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.OracleClient.OracleCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT COD_SOC, MAT_PERS, NOM_PERS, PRN_PERS, CIN_PERS, SEX_PERS, DATE_NAIS, LIE"& _ 
                "U_NAIS, DATE_ENTR, DATE_EMB, DATE_TIT, COD_NAT, ACTIVE, COD_AFF, RETR_TYPE, RETR"& _ 
                "_NUM, ADR_RUE, ADR_VIL, ADR_CDP, ADR_PAY, ADR_TEL, DATE_SF, COD_SF, NBR_ENF, CHA"& _ 
                "RG_ENF, CHEF_FAM, COD_PAY, COD_BNQ, RIB, COD_DEP, COD_SRV, COD_FONC, COD_QUAL, T"& _ 
                "AUX_CONGE, COD_STATUT, COD_GRILLE, COD_GRAD, COD_ECH, REGIME, DATE_SORT, ASS_AFF"& _ 
                ", ASS_NUM, CAVIS_AFF, MNT_BRUT, NOM_PERS_A, PRN_PERS_A, FIN_CONTRAT, COD_CONV, M"& _ 
                "NT_NET, ECHELLE, FOND_SOCIAL, DATE_AVN, COD_UNITE, COD_DEPART, MAT_CHEF, NB_PAIE"& _ 
                ", COD_DOMICIL, COD_CAD, TAUX_IMPOT, DATE_DEL, COL_AFF, COL_TAUX, CHAHRIA, DATE_F"& _ 
                "IN_AVAN FROM PERSONNEL"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As VelnovoDataSet.PERSONNELDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
    End Class
    
End Namespace
