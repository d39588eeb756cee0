Option Strict Off
Option Explicit On

Partial Public Class VelnovoDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PERSONNELDataTable
        Inherits Global.System.Data.TypedTableBase(Of PERSONNELRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCOD_SOC = MyBase.Columns("COD_SOC")
            Me.columnMAT_PERS = MyBase.Columns("MAT_PERS")
            Me.columnNOM_PERS = MyBase.Columns("NOM_PERS")
            Me.columnPRN_PERS = MyBase.Columns("PRN_PERS")
            Me.columnCIN_PERS = MyBase.Columns("CIN_PERS")
            Me.columnSEX_PERS = MyBase.Columns("SEX_PERS")
            Me.columnDATE_NAIS = MyBase.Columns("DATE_NAIS")
            Me.columnLIEU_NAIS = MyBase.Columns("LIEU_NAIS")
            Me.columnDATE_ENTR = MyBase.Columns("DATE_ENTR")
            Me.columnDATE_EMB = MyBase.Columns("DATE_EMB")
            Me.columnDATE_TIT = MyBase.Columns("DATE_TIT")
            Me.columnCOD_NAT = MyBase.Columns("COD_NAT")
            Me.columnACTIVE = MyBase.Columns("ACTIVE")
            Me.columnCOD_AFF = MyBase.Columns("COD_AFF")
            Me.columnRETR_TYPE = MyBase.Columns("RETR_TYPE")
            Me.columnRETR_NUM = MyBase.Columns("RETR_NUM")
            Me.columnADR_RUE = MyBase.Columns("ADR_RUE")
            Me.columnADR_VIL = MyBase.Columns("ADR_VIL")
            Me.columnADR_CDP = MyBase.Columns("ADR_CDP")
            Me.columnADR_PAY = MyBase.Columns("ADR_PAY")
            Me.columnADR_TEL = MyBase.Columns("ADR_TEL")
            Me.columnDATE_SF = MyBase.Columns("DATE_SF")
            Me.columnCOD_SF = MyBase.Columns("COD_SF")
            Me.columnNBR_ENF = MyBase.Columns("NBR_ENF")
            Me.columnCHARG_ENF = MyBase.Columns("CHARG_ENF")
            Me.columnCHEF_FAM = MyBase.Columns("CHEF_FAM")
            Me.columnCOD_PAY = MyBase.Columns("COD_PAY")
            Me.columnCOD_BNQ = MyBase.Columns("COD_BNQ")
            Me.columnRIB = MyBase.Columns("RIB")
            Me.columnCOD_DEP = MyBase.Columns("COD_DEP")
            Me.columnCOD_SRV = MyBase.Columns("COD_SRV")
            Me.columnCOD_FONC = MyBase.Columns("COD_FONC")
            Me.columnCOD_QUAL = MyBase.Columns("COD_QUAL")
            Me.columnTAUX_CONGE = MyBase.Columns("TAUX_CONGE")
            Me.columnCOD_STATUT = MyBase.Columns("COD_STATUT")
            Me.columnCOD_GRILLE = MyBase.Columns("COD_GRILLE")
            Me.columnCOD_GRAD = MyBase.Columns("COD_GRAD")
            Me.columnCOD_ECH = MyBase.Columns("COD_ECH")
            Me.columnREGIME = MyBase.Columns("REGIME")
            Me.columnDATE_SORT = MyBase.Columns("DATE_SORT")
            Me.columnASS_AFF = MyBase.Columns("ASS_AFF")
            Me.columnASS_NUM = MyBase.Columns("ASS_NUM")
            Me.columnCAVIS_AFF = MyBase.Columns("CAVIS_AFF")
            Me.columnMNT_BRUT = MyBase.Columns("MNT_BRUT")
            Me.columnNOM_PERS_A = MyBase.Columns("NOM_PERS_A")
            Me.columnPRN_PERS_A = MyBase.Columns("PRN_PERS_A")
            Me.columnFIN_CONTRAT = MyBase.Columns("FIN_CONTRAT")
            Me.columnCOD_CONV = MyBase.Columns("COD_CONV")
            Me.columnMNT_NET = MyBase.Columns("MNT_NET")
            Me.columnECHELLE = MyBase.Columns("ECHELLE")
            Me.columnFOND_SOCIAL = MyBase.Columns("FOND_SOCIAL")
            Me.columnDATE_AVN = MyBase.Columns("DATE_AVN")
            Me.columnCOD_UNITE = MyBase.Columns("COD_UNITE")
            Me.columnCOD_DEPART = MyBase.Columns("COD_DEPART")
            Me.columnMAT_CHEF = MyBase.Columns("MAT_CHEF")
            Me.columnNB_PAIE = MyBase.Columns("NB_PAIE")
            Me.columnCOD_DOMICIL = MyBase.Columns("COD_DOMICIL")
            Me.columnCOD_CAD = MyBase.Columns("COD_CAD")
            Me.columnTAUX_IMPOT = MyBase.Columns("TAUX_IMPOT")
            Me.columnDATE_DEL = MyBase.Columns("DATE_DEL")
            Me.columnCOL_AFF = MyBase.Columns("COL_AFF")
            Me.columnCOL_TAUX = MyBase.Columns("COL_TAUX")
            Me.columnCHAHRIA = MyBase.Columns("CHAHRIA")
            Me.columnDATE_FIN_AVAN = MyBase.Columns("DATE_FIN_AVAN")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCOD_SOC = New Global.System.Data.DataColumn("COD_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SOC)
            Me.columnMAT_PERS = New Global.System.Data.DataColumn("MAT_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAT_PERS)
            Me.columnNOM_PERS = New Global.System.Data.DataColumn("NOM_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOM_PERS)
            Me.columnPRN_PERS = New Global.System.Data.DataColumn("PRN_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRN_PERS)
            Me.columnCIN_PERS = New Global.System.Data.DataColumn("CIN_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCIN_PERS)
            Me.columnSEX_PERS = New Global.System.Data.DataColumn("SEX_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEX_PERS)
            Me.columnDATE_NAIS = New Global.System.Data.DataColumn("DATE_NAIS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_NAIS)
            Me.columnLIEU_NAIS = New Global.System.Data.DataColumn("LIEU_NAIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIEU_NAIS)
            Me.columnDATE_ENTR = New Global.System.Data.DataColumn("DATE_ENTR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_ENTR)
            Me.columnDATE_EMB = New Global.System.Data.DataColumn("DATE_EMB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_EMB)
            Me.columnDATE_TIT = New Global.System.Data.DataColumn("DATE_TIT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_TIT)
            Me.columnCOD_NAT = New Global.System.Data.DataColumn("COD_NAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_NAT)
            Me.columnACTIVE = New Global.System.Data.DataColumn("ACTIVE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVE)
            Me.columnCOD_AFF = New Global.System.Data.DataColumn("COD_AFF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_AFF)
            Me.columnRETR_TYPE = New Global.System.Data.DataColumn("RETR_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRETR_TYPE)
            Me.columnRETR_NUM = New Global.System.Data.DataColumn("RETR_NUM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRETR_NUM)
            Me.columnADR_RUE = New Global.System.Data.DataColumn("ADR_RUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADR_RUE)
            Me.columnADR_VIL = New Global.System.Data.DataColumn("ADR_VIL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADR_VIL)
            Me.columnADR_CDP = New Global.System.Data.DataColumn("ADR_CDP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADR_CDP)
            Me.columnADR_PAY = New Global.System.Data.DataColumn("ADR_PAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADR_PAY)
            Me.columnADR_TEL = New Global.System.Data.DataColumn("ADR_TEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADR_TEL)
            Me.columnDATE_SF = New Global.System.Data.DataColumn("DATE_SF", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_SF)
            Me.columnCOD_SF = New Global.System.Data.DataColumn("COD_SF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SF)
            Me.columnNBR_ENF = New Global.System.Data.DataColumn("NBR_ENF", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBR_ENF)
            Me.columnCHARG_ENF = New Global.System.Data.DataColumn("CHARG_ENF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHARG_ENF)
            Me.columnCHEF_FAM = New Global.System.Data.DataColumn("CHEF_FAM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHEF_FAM)
            Me.columnCOD_PAY = New Global.System.Data.DataColumn("COD_PAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PAY)
            Me.columnCOD_BNQ = New Global.System.Data.DataColumn("COD_BNQ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_BNQ)
            Me.columnRIB = New Global.System.Data.DataColumn("RIB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRIB)
            Me.columnCOD_DEP = New Global.System.Data.DataColumn("COD_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_DEP)
            Me.columnCOD_SRV = New Global.System.Data.DataColumn("COD_SRV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SRV)
            Me.columnCOD_FONC = New Global.System.Data.DataColumn("COD_FONC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_FONC)
            Me.columnCOD_QUAL = New Global.System.Data.DataColumn("COD_QUAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_QUAL)
            Me.columnTAUX_CONGE = New Global.System.Data.DataColumn("TAUX_CONGE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAUX_CONGE)
            Me.columnCOD_STATUT = New Global.System.Data.DataColumn("COD_STATUT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_STATUT)
            Me.columnCOD_GRILLE = New Global.System.Data.DataColumn("COD_GRILLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_GRILLE)
            Me.columnCOD_GRAD = New Global.System.Data.DataColumn("COD_GRAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_GRAD)
            Me.columnCOD_ECH = New Global.System.Data.DataColumn("COD_ECH", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_ECH)
            Me.columnREGIME = New Global.System.Data.DataColumn("REGIME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGIME)
            Me.columnDATE_SORT = New Global.System.Data.DataColumn("DATE_SORT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_SORT)
            Me.columnASS_AFF = New Global.System.Data.DataColumn("ASS_AFF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASS_AFF)
            Me.columnASS_NUM = New Global.System.Data.DataColumn("ASS_NUM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASS_NUM)
            Me.columnCAVIS_AFF = New Global.System.Data.DataColumn("CAVIS_AFF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAVIS_AFF)
            Me.columnMNT_BRUT = New Global.System.Data.DataColumn("MNT_BRUT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNT_BRUT)
            Me.columnNOM_PERS_A = New Global.System.Data.DataColumn("NOM_PERS_A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOM_PERS_A)
            Me.columnPRN_PERS_A = New Global.System.Data.DataColumn("PRN_PERS_A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRN_PERS_A)
            Me.columnFIN_CONTRAT = New Global.System.Data.DataColumn("FIN_CONTRAT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIN_CONTRAT)
            Me.columnCOD_CONV = New Global.System.Data.DataColumn("COD_CONV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_CONV)
            Me.columnMNT_NET = New Global.System.Data.DataColumn("MNT_NET", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNT_NET)
            Me.columnECHELLE = New Global.System.Data.DataColumn("ECHELLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECHELLE)
            Me.columnFOND_SOCIAL = New Global.System.Data.DataColumn("FOND_SOCIAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOND_SOCIAL)
            Me.columnDATE_AVN = New Global.System.Data.DataColumn("DATE_AVN", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_AVN)
            Me.columnCOD_UNITE = New Global.System.Data.DataColumn("COD_UNITE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_UNITE)
            Me.columnCOD_DEPART = New Global.System.Data.DataColumn("COD_DEPART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_DEPART)
            Me.columnMAT_CHEF = New Global.System.Data.DataColumn("MAT_CHEF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAT_CHEF)
            Me.columnNB_PAIE = New Global.System.Data.DataColumn("NB_PAIE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNB_PAIE)
            Me.columnCOD_DOMICIL = New Global.System.Data.DataColumn("COD_DOMICIL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_DOMICIL)
            Me.columnCOD_CAD = New Global.System.Data.DataColumn("COD_CAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_CAD)
            Me.columnTAUX_IMPOT = New Global.System.Data.DataColumn("TAUX_IMPOT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAUX_IMPOT)
            Me.columnDATE_DEL = New Global.System.Data.DataColumn("DATE_DEL", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_DEL)
            Me.columnCOL_AFF = New Global.System.Data.DataColumn("COL_AFF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL_AFF)
            Me.columnCOL_TAUX = New Global.System.Data.DataColumn("COL_TAUX", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL_TAUX)
            Me.columnCHAHRIA = New Global.System.Data.DataColumn("CHAHRIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHAHRIA)
            Me.columnDATE_FIN_AVAN = New Global.System.Data.DataColumn("DATE_FIN_AVAN", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_FIN_AVAN)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCOD_SOC, Me.columnMAT_PERS}, true))
            Me.columnCOD_SOC.AllowDBNull = false
            Me.columnCOD_SOC.MaxLength = 5
            Me.columnMAT_PERS.AllowDBNull = false
            Me.columnMAT_PERS.MaxLength = 10
            Me.columnNOM_PERS.MaxLength = 50
            Me.columnPRN_PERS.MaxLength = 50
            Me.columnCIN_PERS.MaxLength = 10
            Me.columnSEX_PERS.MaxLength = 1
            Me.columnLIEU_NAIS.MaxLength = 20
            Me.columnCOD_NAT.AllowDBNull = false
            Me.columnCOD_NAT.MaxLength = 5
            Me.columnACTIVE.AllowDBNull = false
            Me.columnACTIVE.MaxLength = 1
            Me.columnCOD_AFF.AllowDBNull = false
            Me.columnCOD_AFF.MaxLength = 5
            Me.columnRETR_TYPE.AllowDBNull = false
            Me.columnRETR_TYPE.MaxLength = 5
            Me.columnRETR_NUM.MaxLength = 20
            Me.columnADR_RUE.MaxLength = 50
            Me.columnADR_VIL.MaxLength = 20
            Me.columnADR_CDP.MaxLength = 10
            Me.columnADR_PAY.MaxLength = 20
            Me.columnADR_TEL.MaxLength = 20
            Me.columnCOD_SF.AllowDBNull = false
            Me.columnCOD_SF.MaxLength = 1
            Me.columnCHARG_ENF.MaxLength = 4
            Me.columnCHEF_FAM.AllowDBNull = false
            Me.columnCHEF_FAM.MaxLength = 1
            Me.columnCOD_PAY.AllowDBNull = false
            Me.columnCOD_PAY.MaxLength = 10
            Me.columnCOD_BNQ.MaxLength = 10
            Me.columnRIB.MaxLength = 25
            Me.columnCOD_DEP.AllowDBNull = false
            Me.columnCOD_DEP.MaxLength = 5
            Me.columnCOD_SRV.AllowDBNull = false
            Me.columnCOD_SRV.MaxLength = 5
            Me.columnCOD_FONC.AllowDBNull = false
            Me.columnCOD_FONC.MaxLength = 5
            Me.columnCOD_QUAL.AllowDBNull = false
            Me.columnCOD_QUAL.MaxLength = 5
            Me.columnTAUX_CONGE.AllowDBNull = false
            Me.columnCOD_STATUT.AllowDBNull = false
            Me.columnCOD_STATUT.MaxLength = 5
            Me.columnCOD_GRILLE.AllowDBNull = false
            Me.columnCOD_GRILLE.MaxLength = 5
            Me.columnCOD_GRAD.AllowDBNull = false
            Me.columnCOD_GRAD.MaxLength = 5
            Me.columnCOD_ECH.AllowDBNull = false
            Me.columnREGIME.AllowDBNull = false
            Me.columnREGIME.MaxLength = 1
            Me.columnASS_AFF.MaxLength = 1
            Me.columnASS_NUM.MaxLength = 15
            Me.columnCAVIS_AFF.MaxLength = 1
            Me.columnNOM_PERS_A.MaxLength = 50
            Me.columnPRN_PERS_A.MaxLength = 50
            Me.columnCOD_CONV.MaxLength = 5
            Me.columnECHELLE.MaxLength = 2
            Me.columnFOND_SOCIAL.MaxLength = 1
            Me.columnCOD_UNITE.MaxLength = 5
            Me.columnCOD_DEPART.MaxLength = 5
            Me.columnMAT_CHEF.MaxLength = 10
            Me.columnCOD_DOMICIL.MaxLength = 50
            Me.columnCOD_CAD.MaxLength = 5
            Me.columnCOL_AFF.MaxLength = 1
            Me.columnCHAHRIA.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewPERSONNELRow() As PERSONNELRow
            Return CType(Me.NewRow,PERSONNELRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PERSONNELRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PERSONNELRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PERSONNELRowChanged(Me, New PERSONNELRowChangeEvent(CType(e.Row,PERSONNELRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PERSONNELRowChanging(Me, New PERSONNELRowChangeEvent(CType(e.Row,PERSONNELRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PERSONNELRowDeleted(Me, New PERSONNELRowChangeEvent(CType(e.Row,PERSONNELRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PERSONNELRowDeleting(Me, New PERSONNELRowChangeEvent(CType(e.Row,PERSONNELRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovePERSONNELRow(ByVal row As PERSONNELRow)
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
            attribute2.FixedValue = "PERSONNELDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SERVICEDataTable
        Inherits Global.System.Data.TypedTableBase(Of SERVICERow)
        
        Private columnCOD_SOC As Global.System.Data.DataColumn
        
        Private columnCOD_SRV As Global.System.Data.DataColumn
        
        Private columnLIB_SRV As Global.System.Data.DataColumn
        
        Private columnABR_SRV As Global.System.Data.DataColumn
        
        Private columnCOD_DEP As Global.System.Data.DataColumn
        
        Private columnPRD_SRV As Global.System.Data.DataColumn
        
        Private columnEFF_SRV As Global.System.Data.DataColumn
        
        Private columnANAL_DEP As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SERVICE"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
