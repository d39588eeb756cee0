Namespace VelnovoDataSetTableAdapters
    
    Partial Public Class PERSONNELTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal NOM_PERS As String,  _
                    ByVal PRN_PERS As String,  _
                    ByVal CIN_PERS As String,  _
                    ByVal SEX_PERS As String,  _
                    ByVal DATE_NAIS As Global.System.Nullable(Of Date),  _
                    ByVal LIEU_NAIS As String,  _
                    ByVal DATE_ENTR As Global.System.Nullable(Of Date),  _
                    ByVal DATE_EMB As Global.System.Nullable(Of Date),  _
                    ByVal DATE_TIT As Global.System.Nullable(Of Date),  _
                    ByVal COD_NAT As String,  _
                    ByVal ACTIVE As String,  _
                    ByVal COD_AFF As String,  _
                    ByVal RETR_TYPE As String,  _
                    ByVal RETR_NUM As String,  _
                    ByVal ADR_RUE As String,  _
                    ByVal ADR_VIL As String,  _
                    ByVal ADR_CDP As String,  _
                    ByVal ADR_PAY As String,  _
                    ByVal ADR_TEL As String,  _
                    ByVal DATE_SF As Global.System.Nullable(Of Date),  _
                    ByVal COD_SF As String,  _
                    ByVal NBR_ENF As Global.System.Nullable(Of Decimal),  _
                    ByVal CHARG_ENF As String,  _
                    ByVal CHEF_FAM As String,  _
                    ByVal COD_PAY As String,  _
                    ByVal COD_BNQ As String,  _
                    ByVal RIB As String,  _
                    ByVal COD_DEP As String,  _
                    ByVal COD_SRV As String,  _
                    ByVal COD_FONC As String,  _
                    ByVal COD_QUAL As String,  _
                    ByVal TAUX_CONGE As Decimal,  _
                    ByVal COD_STATUT As String,  _
                    ByVal COD_GRILLE As String,  _
                    ByVal COD_GRAD As String,  _
                    ByVal COD_ECH As Decimal,  _
                    ByVal REGIME As String,  _
                    ByVal DATE_SORT As Global.System.Nullable(Of Date),  _
                    ByVal ASS_AFF As String,  _
                    ByVal ASS_NUM As String,  _
                    ByVal CAVIS_AFF As String,  _
                    ByVal MNT_BRUT As Global.System.Nullable(Of Decimal),  _
                    ByVal NOM_PERS_A As String,  _
                    ByVal PRN_PERS_A As String,  _
                    ByVal FIN_CONTRAT As Global.System.Nullable(Of Date),  _
                    ByVal COD_CONV As String,  _
                    ByVal MNT_NET As Global.System.Nullable(Of Decimal),  _
                    ByVal ECHELLE As String,  _
                    ByVal FOND_SOCIAL As String,  _
                    ByVal DATE_AVN As Global.System.Nullable(Of Date),  _
                    ByVal COD_UNITE As String,  _
                    ByVal COD_DEPART As String,  _
                    ByVal MAT_CHEF As String,  _
                    ByVal NB_PAIE As Global.System.Nullable(Of Decimal),  _
                    ByVal COD_DOMICIL As String,  _
                    ByVal COD_CAD As String,  _
                    ByVal TAUX_IMPOT As Global.System.Nullable(Of Decimal),  _
                    ByVal DATE_DEL As Global.System.Nullable(Of Date),  _
                    ByVal COL_AFF As String,  _
                    ByVal COL_TAUX As Global.System.Nullable(Of Decimal),  _
                    ByVal CHAHRIA As String,  _
                    ByVal DATE_FIN_AVAN As Global.System.Nullable(Of Date),  _
                    ByVal Original_COD_SOC As String,  _
                    ByVal Original_MAT_PERS As String,  _
                    ByVal Original_NOM_PERS As String,  _
                    ByVal Original_PRN_PERS As String,  _
                    ByVal Original_CIN_PERS As String,  _
                    ByVal Original_SEX_PERS As String,  _
                    ByVal Original_DATE_NAIS As Global.System.Nullable(Of Date),  _
                    ByVal Original_LIEU_NAIS As String,  _
                    ByVal Original_DATE_ENTR As Global.System.Nullable(Of Date),  _
                    ByVal Original_DATE_EMB As Global.System.Nullable(Of Date),  _
                    ByVal Original_DATE_TIT As Global.System.Nullable(Of Date),  _
                    ByVal Original_COD_NAT As String,  _
                    ByVal Original_ACTIVE As String,  _
                    ByVal Original_COD_AFF As String,  _
                    ByVal Original_RETR_TYPE As String,  _
                    ByVal Original_RETR_NUM As String,  _
                    ByVal Original_ADR_RUE As String,  _
                    ByVal Original_ADR_VIL As String,  _
                    ByVal Original_ADR_CDP As String,  _
                    ByVal Original_ADR_PAY As String,  _
                    ByVal Original_ADR_TEL As String,  _
                    ByVal Original_DATE_SF As Global.System.Nullable(Of Date),  _
                    ByVal Original_COD_SF As String,  _
                    ByVal Original_NBR_ENF As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_CHARG_ENF As String,  _
                    ByVal Original_CHEF_FAM As String,  _
                    ByVal Original_COD_PAY As String,  _
                    ByVal Original_COD_BNQ As String,  _
                    ByVal Original_RIB As String,  _
                    ByVal Original_COD_DEP As String,  _
                    ByVal Original_COD_SRV As String,  _
                    ByVal Original_COD_FONC As String,  _
                    ByVal Original_COD_QUAL As String,  _
                    ByVal Original_TAUX_CONGE As Decimal,  _
                    ByVal Original_COD_STATUT As String,  _
                    ByVal Original_COD_GRILLE As String,  _
                    ByVal Original_COD_GRAD As String,  _
                    ByVal Original_COD_ECH As Decimal,  _
                    ByVal Original_REGIME As String,  _
                    ByVal Original_DATE_SORT As Global.System.Nullable(Of Date),  _
                    ByVal Original_ASS_AFF As String,  _
                    ByVal Original_ASS_NUM As String,  _
                    ByVal Original_CAVIS_AFF As String,  _
                    ByVal Original_MNT_BRUT As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_NOM_PERS_A As String,  _
                    ByVal Original_PRN_PERS_A As String,  _
                    ByVal Original_FIN_CONTRAT As Global.System.Nullable(Of Date),  _
                    ByVal Original_COD_CONV As String,  _
                    ByVal Original_MNT_NET As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_ECHELLE As String,  _
                    ByVal Original_FOND_SOCIAL As String,  _
                    ByVal Original_DATE_AVN As Global.System.Nullable(Of Date),  _
                    ByVal Original_COD_UNITE As String,  _
                    ByVal Original_COD_DEPART As String,  _
                    ByVal Original_MAT_CHEF As String,  _
                    ByVal Original_NB_PAIE As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_COD_DOMICIL As String,  _
                    ByVal Original_COD_CAD As String,  _
                    ByVal Original_TAUX_IMPOT As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_DATE_DEL As Global.System.Nullable(Of Date),  _
                    ByVal Original_COL_AFF As String,  _
                    ByVal Original_COL_TAUX As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_CHAHRIA As String,  _
                    ByVal Original_DATE_FIN_AVAN As Global.System.Nullable(Of Date)) As Integer
            Return Me.Update(Original_COD_SOC, Original_MAT_PERS, NOM_PERS, PRN_PERS, CIN_PERS, SEX_PERS, DATE_NAIS, LIEU_NAIS, DATE_ENTR, DATE_EMB, DATE_TIT, COD_NAT, ACTIVE, COD_AFF, RETR_TYPE, RETR_NUM, ADR_RUE, ADR_VIL, ADR_CDP, ADR_PAY, ADR_TEL, DATE_SF, COD_SF, NBR_ENF, CHARG_ENF, CHEF_FAM, COD_PAY, COD_BNQ, RIB, COD_DEP, COD_SRV, COD_FONC, COD_QUAL, TAUX_CONGE, COD_STATUT, COD_GRILLE, COD_GRAD, COD_ECH, REGIME, DATE_SORT, ASS_AFF, ASS_NUM, CAVIS_AFF, MNT_BRUT, NOM_PERS_A, PRN_PERS_A, FIN_CONTRAT, COD_CONV, MNT_NET, ECHELLE, FOND_SOCIAL, DATE_AVN, COD_UNITE, COD_DEPART, MAT_CHEF, NB_PAIE, COD_DOMICIL, COD_CAD, TAUX_IMPOT, DATE_DEL, COL_AFF, COL_TAUX, CHAHRIA, DATE_FIN_AVAN, Original_COD_SOC, Original_MAT_PERS, Original_NOM_PERS, Original_PRN_PERS, Original_CIN_PERS, Original_SEX_PERS, Original_DATE_NAIS, Original_LIEU_NAIS, Original_DATE_ENTR, Original_DATE_EMB, Original_DATE_TIT, Original_COD_NAT, Original_ACTIVE, Original_COD_AFF, Original_RETR_TYPE, Original_RETR_NUM, Original_ADR_RUE, Original_ADR_VIL, Original_ADR_CDP, Original_ADR_PAY, Original_ADR_TEL, Original_DATE_SF, Original_COD_SF, Original_NBR_ENF, Original_CHARG_ENF, Original_CHEF_FAM, Original_COD_PAY, Original_COD_BNQ, Original_RIB, Original_COD_DEP, Original_COD_SRV, Original_COD_FONC, Original_COD_QUAL, Original_TAUX_CONGE, Original_COD_STATUT, Original_COD_GRILLE, Original_COD_GRAD, Original_COD_ECH, Original_REGIME, Original_DATE_SORT, Original_ASS_AFF, Original_ASS_NUM, Original_CAVIS_AFF, Original_MNT_BRUT, Original_NOM_PERS_A, Original_PRN_PERS_A, Original_FIN_CONTRAT, Original_COD_CONV, Original_MNT_NET, Original_ECHELLE, Original_FOND_SOCIAL, Original_DATE_AVN, Original_COD_UNITE, Original_COD_DEPART, Original_MAT_CHEF, Original_NB_PAIE, Original_COD_DOMICIL, Original_COD_CAD, Original_TAUX_IMPOT, Original_DATE_DEL, Original_COL_AFF, Original_COL_TAUX, Original_CHAHRIA, Original_DATE_FIN_AVAN)
        End Function
        
    End Class
    
End Namespace
