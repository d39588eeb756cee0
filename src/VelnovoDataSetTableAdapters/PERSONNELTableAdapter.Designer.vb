Option Strict Off
Option Explicit On

Namespace VelnovoDataSetTableAdapters
    
    Partial Public Class PERSONNELTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal COD_SOC As String, ByVal MAT_PERS As String, ByVal NOM_PERS As String, ByVal PRN_PERS As String, ByVal CIN_PERS As String, ByVal SEX_PERS As String, ByVal DATE_NAIS As Global.System.Nullable(Of Date), ByVal LIEU_NAIS As String, ByVal DATE_ENTR As Global.System.Nullable(Of Date), ByVal DATE_EMB As Global.System.Nullable(Of Date), ByVal DATE_TIT As Global.System.Nullable(Of Date), ByVal COD_NAT As String, ByVal ACTIVE As String, ByVal COD_AFF As String, ByVal RETR_TYPE As String, ByVal RETR_NUM As String, ByVal ADR_RUE As String, ByVal ADR_VIL As String, ByVal ADR_CDP As String, ByVal ADR_PAY As String, ByVal ADR_TEL As String, ByVal DATE_SF As Global.System.Nullable(Of Date), ByVal COD_SF As String, ByVal NBR_ENF As Global.System.Nullable(Of Decimal), ByVal CHARG_ENF As String, ByVal CHEF_FAM As String, ByVal COD_PAY As String, ByVal COD_BNQ As String, ByVal RIB As String, ByVal COD_DEP As String, ByVal COD_SRV As String, ByVal COD_FONC As String, ByVal COD_QUAL As String, ByVal TAUX_CONGE As Decimal, ByVal COD_STATUT As String, ByVal COD_GRILLE As String, ByVal COD_GRAD As String, ByVal COD_ECH As Decimal, ByVal REGIME As String, ByVal DATE_SORT As Global.System.Nullable(Of Date), ByVal ASS_AFF As String, ByVal ASS_NUM As String, ByVal CAVIS_AFF As String, ByVal MNT_BRUT As Global.System.Nullable(Of Decimal), ByVal NOM_PERS_A As String, ByVal PRN_PERS_A As String, ByVal FIN_CONTRAT As Global.System.Nullable(Of Date), ByVal COD_CONV As String, ByVal MNT_NET As Global.System.Nullable(Of Decimal), ByVal ECHELLE As String, ByVal FOND_SOCIAL As String, ByVal DATE_AVN As Global.System.Nullable(Of Date), ByVal COD_UNITE As String, ByVal COD_DEPART As String, ByVal MAT_CHEF As String, ByVal NB_PAIE As Global.System.Nullable(Of Decimal), ByVal COD_DOMICIL As String, ByVal COD_CAD As String, ByVal TAUX_IMPOT As Global.System.Nullable(Of Decimal), ByVal DATE_DEL As Global.System.Nullable(Of Date), ByVal COL_AFF As String, ByVal COL_TAUX As Global.System.Nullable(Of Decimal), ByVal CHAHRIA As String, ByVal DATE_FIN_AVAN As Global.System.Nullable(Of Date)) As Integer
            If (COD_SOC Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_SOC")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(COD_SOC,String)
            End If
            If (MAT_PERS Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MAT_PERS")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(MAT_PERS,String)
            End If
            If (NOM_PERS Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(NOM_PERS,String)
            End If
            If (PRN_PERS Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(PRN_PERS,String)
            End If
            If (CIN_PERS Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(CIN_PERS,String)
            End If
            If (SEX_PERS Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(SEX_PERS,String)
            End If
            If (DATE_NAIS.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(DATE_NAIS.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (LIEU_NAIS Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(LIEU_NAIS,String)
            End If
            If (DATE_ENTR.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(DATE_ENTR.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (DATE_EMB.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(DATE_EMB.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (DATE_TIT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(DATE_TIT.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (COD_NAT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_NAT")
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(COD_NAT,String)
            End If
            If (ACTIVE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ACTIVE")
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(ACTIVE,String)
            End If
            If (COD_AFF Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_AFF")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(COD_AFF,String)
            End If
            If (RETR_TYPE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RETR_TYPE")
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(RETR_TYPE,String)
            End If
            If (RETR_NUM Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(RETR_NUM,String)
            End If
            If (ADR_RUE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(ADR_RUE,String)
            End If
            If (ADR_VIL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(ADR_VIL,String)
            End If
            If (ADR_CDP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(ADR_CDP,String)
            End If
            If (ADR_PAY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(ADR_PAY,String)
            End If
            If (ADR_TEL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(ADR_TEL,String)
            End If
            If (DATE_SF.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(DATE_SF.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (COD_SF Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_SF")
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(COD_SF,String)
            End If
            If (NBR_ENF.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(NBR_ENF.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (CHARG_ENF Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(CHARG_ENF,String)
            End If
            If (CHEF_FAM Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CHEF_FAM")
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(CHEF_FAM,String)
            End If
            If (COD_PAY Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_PAY")
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(COD_PAY,String)
            End If
            If (COD_BNQ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(COD_BNQ,String)
            End If
            If (RIB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(RIB,String)
            End If
            If (COD_DEP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_DEP")
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(COD_DEP,String)
            End If
            If (COD_SRV Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_SRV")
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(COD_SRV,String)
            End If
            If (COD_FONC Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_FONC")
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(COD_FONC,String)
            End If
            If (COD_QUAL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_QUAL")
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(COD_QUAL,String)
            End If
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(TAUX_CONGE,Decimal)
            If (COD_STATUT Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_STATUT")
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(COD_STATUT,String)
            End If
            If (COD_GRILLE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_GRILLE")
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(COD_GRILLE,String)
            End If
            If (COD_GRAD Is Nothing) Then
                Throw New Global.System.ArgumentNullException("COD_GRAD")
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(COD_GRAD,String)
            End If
            Me.Adapter.InsertCommand.Parameters(37).Value = CType(COD_ECH,Decimal)
            If (REGIME Is Nothing) Then
                Throw New Global.System.ArgumentNullException("REGIME")
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(REGIME,String)
            End If
            If (DATE_SORT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(DATE_SORT.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (ASS_AFF Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(ASS_AFF,String)
            End If
            If (ASS_NUM Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(ASS_NUM,String)
            End If
            If (CAVIS_AFF Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(CAVIS_AFF,String)
            End If
            If (MNT_BRUT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(MNT_BRUT.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (NOM_PERS_A Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(NOM_PERS_A,String)
            End If
            If (PRN_PERS_A Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(PRN_PERS_A,String)
            End If
            If (FIN_CONTRAT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(FIN_CONTRAT.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (COD_CONV Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(COD_CONV,String)
            End If
            If (MNT_NET.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(MNT_NET.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (ECHELLE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(ECHELLE,String)
            End If
            If (FOND_SOCIAL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(FOND_SOCIAL,String)
            End If
            If (DATE_AVN.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(DATE_AVN.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (COD_UNITE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(COD_UNITE,String)
            End If
            If (COD_DEPART Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(COD_DEPART,String)
            End If
            If (MAT_CHEF Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(MAT_CHEF,String)
            End If
            If (NB_PAIE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(NB_PAIE.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (COD_DOMICIL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(COD_DOMICIL,String)
            End If
            If (COD_CAD Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(COD_CAD,String)
            End If
            If (TAUX_IMPOT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(TAUX_IMPOT.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (DATE_DEL.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(DATE_DEL.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (COL_AFF Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(COL_AFF,String)
            End If
            If (COL_TAUX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(COL_TAUX.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (CHAHRIA Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(CHAHRIA,String)
            End If
            If (DATE_FIN_AVAN.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(DATE_FIN_AVAN.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
