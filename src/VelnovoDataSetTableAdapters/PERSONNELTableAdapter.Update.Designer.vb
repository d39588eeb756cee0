Namespace VelnovoDataSetTableAdapters
    
    Partial Public Class PERSONNELTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal COD_SOC As String, ByVal MAT_PERS As String, ByVal NOM_PERS As String, ByVal PRN_PERS As String, ByVal CIN_PERS As String, ByVal SEX_PERS As String, ByVal DATE_NAIS As Global.System.Nullable(Of Date), ByVal LIEU_NAIS As String, ByVal DATE_ENTR As Global.System.Nullable(Of Date), ByVal DATE_EMB As Global.System.Nullable(Of Date), ByVal DATE_TIT As Global.System.Nullable(Of Date), ByVal COD_NAT As String, ByVal ACTIVE As String, ByVal COD_AFF As String, ByVal RETR_TYPE As String, ByVal RETR_NUM As String, ByVal ADR_RUE As String, ByVal ADR_VIL As String, ByVal ADR_CDP As String, ByVal ADR_PAY As String, ByVal ADR_TEL As String, ByVal DATE_SF As Global.System.Nullable(Of Date), ByVal COD_SF As String, ByVal NBR_ENF As Global.System.Nullable(Of Decimal), ByVal CHARG_ENF As String, ByVal CHEF_FAM As String, ByVal COD_PAY As String, ByVal COD_BNQ As String, ByVal RIB As String, ByVal COD_DEP As String, ByVal COD_SRV As String, ByVal COD_FONC As String, ByVal COD_QUAL As String, ByVal TAUX_CONGE As Decimal, ByVal COD_STATUT As String, ByVal COD_GRILLE As String, ByVal COD_GRAD As String, ByVal COD_ECH As Decimal, ByVal REGIME As String, ByVal DATE_SORT As Global.System.Nullable(Of Date), ByVal ASS_AFF As String, ByVal ASS_NUM As String, ByVal CAVIS_AFF As String, ByVal MNT_BRUT As Global.System.Nullable(Of Decimal), ByVal NOM_PERS_A As String, ByVal PRN_PERS_A As String, ByVal FIN_CONTRAT As Global.System.Nullable(Of Date), ByVal COD_CONV As String, ByVal MNT_NET As Global.System.Nullable(Of Decimal), ByVal ECHELLE As String, ByVal FOND_SOCIAL As String, ByVal DATE_AVN As Global.System.Nullable(Of Date), ByVal COD_UNITE As String, ByVal COD_DEPART As String, ByVal MAT_CHEF As String, ByVal NB_PAIE As Global.System.Nullable(Of Decimal), ByVal COD_DOMICIL As String, ByVal COD_CAD As String, ByVal TAUX_IMPOT As Global.System.Nullable(Of Decimal), ByVal DATE_DEL As Global.System.Nullable(Of Date), ByVal COL_AFF As String, ByVal COL_TAUX As Global.System.Nullable(Of Decimal), ByVal CHAHRIA As String, ByVal DATE_FIN_AVAN As Global.System.Nullable(Of Date), ByVal Original_COD_SOC As String, ByVal Original_MAT_PERS As String, ByVal Original_NOM_PERS As String, ByVal Original_PRN_PERS As String, ByVal Original_CIN_PERS As String, ByVal Original_SEX_PERS As String, ByVal Original_DATE_NAIS As Global.System.Nullable(Of Date), ByVal Original_LIEU_NAIS As String, ByVal Original_DATE_ENTR As Global.System.Nullable(Of Date), ByVal Original_DATE_EMB As Global.System.Nullable(Of Date), ByVal Original_DATE_TIT As Global.System.Nullable(Of Date), ByVal Original_COD_NAT As String, ByVal Original_ACTIVE As String, ByVal Original_COD_AFF As String, ByVal Original_RETR_TYPE As String, ByVal Original_RETR_NUM As String, ByVal Original_ADR_RUE As String, ByVal Original_ADR_VIL As String, ByVal Original_ADR_CDP As String, ByVal Original_ADR_PAY As String, ByVal Original_ADR_TEL As String, ByVal Original_DATE_SF As Global.System.Nullable(Of Date), ByVal Original_COD_SF As String, ByVal Original_NBR_ENF As Global.System.Nullable(Of Decimal), ByVal Original_CHARG_ENF As String, ByVal Original_CHEF_FAM As String, ByVal Original_COD_PAY As String, ByVal Original_COD_BNQ As String, ByVal Original_RIB As String, ByVal Original_COD_DEP As String, ByVal Original_COD_SRV As String, ByVal Original_COD_FONC As String, ByVal Original_COD_QUAL As String, ByVal Original_TAUX_CONGE As Decimal, ByVal Original_COD_STATUT As String, ByVal Original_COD_GRILLE As String, ByVal Original_COD_GRAD As String, ByVal Original_COD_ECH As Decimal, ByVal Original_REGIME As String, ByVal Original_DATE_SORT As Global.System.Nullable(Of Date), ByVal Original_ASS_AFF As String, ByVal Original_ASS_NUM As String, ByVal Original_CAVIS_AFF As String, ByVal Original_MNT_BRUT As Global.System.Nullable(Of Decimal), ByVal Original_NOM_PERS_A As String, ByVal Original_PRN_PERS_A As String, ByVal Original_FIN_CONTRAT As Global.System.Nullable(Of Date), ByVal Original_COD_CONV As String, ByVal Original_MNT_NET As Global.System.Nullable(Of Decimal), ByVal Original_ECHELLE As String, ByVal Original_FOND_SOCIAL As String, ByVal Original_DATE_AVN As Global.System.Nullable(Of Date), ByVal Original_COD_UNITE As String, ByVal Original_COD_DEPART As String, ByVal Original_MAT_CHEF As String, ByVal Original_NB_PAIE As Global.System.Nullable(Of Decimal), ByVal Original_COD_DOMICIL As String, ByVal Original_COD_CAD As String, ByVal Original_TAUX_IMPOT As Global.System.Nullable(Of Decimal), ByVal Original_DATE_DEL As Global.System.Nullable(Of Date), ByVal Original_COL_AFF As String, ByVal Original_COL_TAUX As Global.System.Nullable(Of Decimal), ByVal Original_CHAHRIA As String, ByVal Original_DATE_FIN_AVAN As Global.System.Nullable(Of Date)) As Integer
            If (COD_SOC Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_SOC")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(COD_SOC,String)
            End If
            If (MAT_PERS Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MAT_PERS")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(MAT_PERS,String)
            End If
            If (NOM_PERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(NOM_PERS,String)
            End If
            If (PRN_PERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(PRN_PERS,String)
            End If
            If (CIN_PERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(CIN_PERS,String)
            End If
            If (SEX_PERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(SEX_PERS,String)
            End If
            If (DATE_NAIS.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(DATE_NAIS.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (LIEU_NAIS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(LIEU_NAIS,String)
            End If
            If (DATE_ENTR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(DATE_ENTR.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (DATE_EMB.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(DATE_EMB.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (DATE_TIT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(DATE_TIT.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (COD_NAT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_NAT")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(COD_NAT,String)
            End If
            If (ACTIVE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ACTIVE")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(ACTIVE,String)
            End If
            If (COD_AFF Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_AFF")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(COD_AFF,String)
            End If
            If (RETR_TYPE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RETR_TYPE")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(RETR_TYPE,String)
            End If
            If (RETR_NUM Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(RETR_NUM,String)
            End If
            If (ADR_RUE Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(ADR_RUE,String)
            End If
            If (ADR_VIL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(ADR_VIL,String)
            End If
            If (ADR_CDP Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(ADR_CDP,String)
            End If
            If (ADR_PAY Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(ADR_PAY,String)
            End If
            If (ADR_TEL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(ADR_TEL,String)
            End If
            If (DATE_SF.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(DATE_SF.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (COD_SF Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_SF")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(COD_SF,String)
            End If
            If (NBR_ENF.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(NBR_ENF.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (CHARG_ENF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(CHARG_ENF,String)
            End If
            If (CHEF_FAM Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CHEF_FAM")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(CHEF_FAM,String)
            End If
            If (COD_PAY Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_PAY")
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(COD_PAY,String)
            End If
            If (COD_BNQ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(COD_BNQ,String)
            End If
            If (RIB Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(RIB,String)
            End If
            If (COD_DEP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_DEP")
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(COD_DEP,String)
            End If
            If (COD_SRV Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_SRV")
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(COD_SRV,String)
            End If
            If (COD_FONC Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_FONC")
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(COD_FONC,String)
            End If
            If (COD_QUAL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_QUAL")
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(COD_QUAL,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(TAUX_CONGE,Decimal)
            If (COD_STATUT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_STATUT")
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(COD_STATUT,String)
            End If
            If (COD_GRILLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_GRILLE")
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(COD_GRILLE,String)
            End If
            If (COD_GRAD Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_GRAD")
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(COD_GRAD,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(COD_ECH,Decimal)
            If (REGIME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("REGIME")
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(REGIME,String)
            End If
            If (DATE_SORT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(DATE_SORT.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (ASS_AFF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(ASS_AFF,String)
            End If
            If (ASS_NUM Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(ASS_NUM,String)
            End If
            If (CAVIS_AFF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(CAVIS_AFF,String)
            End If
            If (MNT_BRUT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(MNT_BRUT.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (NOM_PERS_A Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(NOM_PERS_A,String)
            End If
            If (PRN_PERS_A Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(PRN_PERS_A,String)
            End If
            If (FIN_CONTRAT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(FIN_CONTRAT.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (COD_CONV Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(COD_CONV,String)
            End If
            If (MNT_NET.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(MNT_NET.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (ECHELLE Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(ECHELLE,String)
            End If
            If (FOND_SOCIAL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(FOND_SOCIAL,String)
            End If
            If (DATE_AVN.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(DATE_AVN.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (COD_UNITE Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(COD_UNITE,String)
            End If
            If (COD_DEPART Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(COD_DEPART,String)
            End If
            If (MAT_CHEF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(MAT_CHEF,String)
            End If
            If (NB_PAIE.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(NB_PAIE.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (COD_DOMICIL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(COD_DOMICIL,String)
            End If
            If (COD_CAD Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(COD_CAD,String)
            End If
            If (TAUX_IMPOT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(TAUX_IMPOT.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (DATE_DEL.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(DATE_DEL.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (COL_AFF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(COL_AFF,String)
            End If
            If (COL_TAUX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(COL_TAUX.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (CHAHRIA Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(CHAHRIA,String)
            End If
            If (DATE_FIN_AVAN.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(DATE_FIN_AVAN.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (Original_COD_SOC Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_SOC")
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_COD_SOC,String)
            End If
            If (Original_MAT_PERS Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MAT_PERS")
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_MAT_PERS,String)
            End If
            If (Original_NOM_PERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_NOM_PERS,String)
            End If
            If (Original_PRN_PERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_PRN_PERS,String)
            End If
            If (Original_CIN_PERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_CIN_PERS,String)
            End If
            If (Original_SEX_PERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_SEX_PERS,String)
            End If
            If (Original_DATE_NAIS.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_DATE_NAIS.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (Original_LIEU_NAIS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_LIEU_NAIS,String)
            End If
            If (Original_DATE_ENTR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_DATE_ENTR.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (Original_DATE_EMB.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_DATE_EMB.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_DATE_TIT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_DATE_TIT.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            If (Original_COD_NAT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_NAT")
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(Original_COD_NAT,String)
            End If
            If (Original_ACTIVE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ACTIVE")
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_ACTIVE,String)
            End If
            If (Original_COD_AFF Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_AFF")
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(Original_COD_AFF,String)
            End If
            If (Original_RETR_TYPE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RETR_TYPE")
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_RETR_TYPE,String)
            End If
            If (Original_RETR_NUM Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_RETR_NUM,String)
            End If
            If (Original_ADR_RUE Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_ADR_RUE,String)
            End If
            If (Original_ADR_VIL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_ADR_VIL,String)
            End If
            If (Original_ADR_CDP Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_ADR_CDP,String)
            End If
            If (Original_ADR_PAY Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_ADR_PAY,String)
            End If
            If (Original_ADR_TEL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_ADR_TEL,String)
            End If
            If (Original_DATE_SF.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_DATE_SF.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            End If
            If (Original_COD_SF Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_SF")
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_COD_SF,String)
            End If
            If (Original_NBR_ENF.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_NBR_ENF.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            End If
            If (Original_CHARG_ENF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_CHARG_ENF,String)
            End If
            If (Original_CHEF_FAM Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CHEF_FAM")
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_CHEF_FAM,String)
            End If
            If (Original_COD_PAY Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_PAY")
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_COD_PAY,String)
            End If
            If (Original_COD_BNQ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(Original_COD_BNQ,String)
            End If
            If (Original_RIB Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(Original_RIB,String)
            End If
            If (Original_COD_DEP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_DEP")
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_COD_DEP,String)
            End If
            If (Original_COD_SRV Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_SRV")
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(Original_COD_SRV,String)
            End If
            If (Original_COD_FONC Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_FONC")
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_COD_FONC,String)
            End If
            If (Original_COD_QUAL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_QUAL")
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Original_COD_QUAL,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_TAUX_CONGE,Decimal)
            If (Original_COD_STATUT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_STATUT")
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_COD_STATUT,String)
            End If
            If (Original_COD_GRILLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_GRILLE")
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_COD_GRILLE,String)
            End If
            If (Original_COD_GRAD Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_COD_GRAD")
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_COD_GRAD,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_COD_ECH,Decimal)
            If (Original_REGIME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_REGIME")
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Original_REGIME,String)
            End If
            If (Original_DATE_SORT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_DATE_SORT.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = Global.System.DBNull.Value
            End If
            If (Original_ASS_AFF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_ASS_AFF,String)
            End If
            If (Original_ASS_NUM Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_ASS_NUM,String)
            End If
            If (Original_CAVIS_AFF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_CAVIS_AFF,String)
            End If
            If (Original_MNT_BRUT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_MNT_BRUT.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = Global.System.DBNull.Value
            End If
            If (Original_NOM_PERS_A Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_NOM_PERS_A,String)
            End If
            If (Original_PRN_PERS_A Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_PRN_PERS_A,String)
            End If
            If (Original_FIN_CONTRAT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_FIN_CONTRAT.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            End If
            If (Original_COD_CONV Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_COD_CONV,String)
            End If
            If (Original_MNT_NET.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_MNT_NET.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            End If
            If (Original_ECHELLE Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(Original_ECHELLE,String)
            End If
            If (Original_FOND_SOCIAL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(Original_FOND_SOCIAL,String)
            End If
            If (Original_DATE_AVN.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_DATE_AVN.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = Global.System.DBNull.Value
            End If
            If (Original_COD_UNITE Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_COD_UNITE,String)
            End If
            If (Original_COD_DEPART Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_COD_DEPART,String)
            End If
            If (Original_MAT_CHEF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_MAT_CHEF,String)
            End If
            If (Original_NB_PAIE.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_NB_PAIE.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = Global.System.DBNull.Value
            End If
            If (Original_COD_DOMICIL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_COD_DOMICIL,String)
            End If
            If (Original_COD_CAD Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_COD_CAD,String)
            End If
            If (Original_TAUX_IMPOT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_TAUX_IMPOT.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = Global.System.DBNull.Value
            End If
            If (Original_DATE_DEL.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_DATE_DEL.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = Global.System.DBNull.Value
            End If
            If (Original_COL_AFF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_COL_AFF,String)
            End If
            If (Original_COL_TAUX.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_COL_TAUX.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = Global.System.DBNull.Value
            End If
            If (Original_CHAHRIA Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_CHAHRIA,String)
            End If
            If (Original_DATE_FIN_AVAN.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_DATE_FIN_AVAN.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
