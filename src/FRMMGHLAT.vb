' Declares the fields of a child form derived from SytaVan.FRM__CHIL, and no methods. The fields
' are references to a CLEMGARMD and a CLE__CLDP object, a DataTable paired with a DataRow array, a
' Boolean flag, and the designer-created controls. The controls are a DevExpress bar manager with
' four dock controls, a toolbar of four buttons, a set of grid columns, and a panel holding a
' group box of numeric text boxes and labels.
Imports System.Data.SqlClient
Imports System.Math
Imports System.ComponentModel

Partial Public Class FRMMGHLAT
    Inherits SytaVan.FRM__CHIL

    ''' <summary>
    ''' Public, so any code holding the form can assign or replace these objects; both are Nothing
    ''' until assigned.
    ''' </summary>
    Public oCleArmd As CLEMGARMD
    Public oCallParams As CLE__CLDP

    ''' <summary>
    ''' The table and the row array are separate fields, and neither is created here, so each stays
    ''' Nothing until assigned.
    ''' </summary>
    Public dttHlat As DataTable
    Public dtrHlat() As DataRow

    ''' <summary>
    ''' Holds the form's non-visual components and is Nothing until assigned.
    ''' </summary>
    Public components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Like any Boolean field, it starts as False until something sets it.
    ''' </summary>
    Public bServer As Boolean

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls' events, and
    ''' reassigning any of these fields moves those handlers to the new control.
    ''' </summary>
    Public WithEvents NtsBarManager1 As NTSBarManager
    Public WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Public WithEvents tlbMain As SytaVan.NTSBar
    Public WithEvents tlbSalva As SytaVan.NTSBarButtonItem
    Public WithEvents tlbRipristina As SytaVan.NTSBarButtonItem
    Public WithEvents tlbGuida As SytaVan.NTSBarButtonItem
    Public WithEvents tlbEsci As SytaVan.NTSBarButtonItem
    ''' <summary>
    ''' Seventeen grid column fields follow, all of type SytaVan.NTSGridColumn.
    ''' </summary>
    Public WithEvents codditt As SytaVan.NTSGridColumn
    Public WithEvents am_codart As SytaVan.NTSGridColumn
    Public WithEvents am_codmaga As SytaVan.NTSGridColumn
    Public WithEvents xx_codmaga As SytaVan.NTSGridColumn
    Public WithEvents am_scomin As SytaVan.NTSGridColumn
    Public WithEvents am_scomax As SytaVan.NTSGridColumn
    Public WithEvents am_minord As SytaVan.NTSGridColumn
    Public WithEvents am_polriord As SytaVan.NTSGridColumn
    Public WithEvents am_ubicaz As SytaVan.NTSGridColumn
    Public WithEvents am_ultagg As SytaVan.NTSGridColumn
    Public WithEvents am_opnome As SytaVan.NTSGridColumn
    Public WithEvents am_sublotto As SytaVan.NTSGridColumn
    Public WithEvents am_maxlotto As SytaVan.NTSGridColumn
    Public WithEvents am_perragg As SytaVan.NTSGridColumn
    Public WithEvents am_ggragg As SytaVan.NTSGridColumn
    Public WithEvents am_fase As SytaVan.NTSGridColumn
    Public WithEvents xx_fase As SytaVan.NTSGridColumn
    Public WithEvents pnHlat As SytaVan.NTSPanel
    Public WithEvents fmEsist As SytaVan.NTSGroupBox
    ''' <summary>
    ''' Numeric text boxes and their labels, declared as fields here; their layout is set elsewhere.
    ''' </summary>
    Public WithEvents edApx_vqtalif As SytaVan.NTSTextBoxNum
    Public WithEvents edApx_vgiaini As SytaVan.NTSTextBoxNum
    Public WithEvents edXx_vimpegap As SytaVan.NTSTextBoxNum
    Public WithEvents edXx_vimpeg As SytaVan.NTSTextBoxNum
    Public WithEvents edXx_vordinap As SytaVan.NTSTextBoxNum
    Public WithEvents edXx_vordin As SytaVan.NTSTextBoxNum
    Public WithEvents edApx_vprenot As SytaVan.NTSTextBoxNum
    Public WithEvents lbApx_qtalif As SytaVan.NTSLabel
    Public WithEvents edApx_qtalif As SytaVan.NTSTextBoxNum
    Public WithEvents lbApx_giaini As SytaVan.NTSLabel
    Public WithEvents edApx_giaini As SytaVan.NTSTextBoxNum
    Public WithEvents lbXx_impegap As SytaVan.NTSLabel
    Public WithEvents edXx_impegap As SytaVan.NTSTextBoxNum
    Public WithEvents lbXx_impeg As SytaVan.NTSLabel
    Public WithEvents edXx_impeg As SytaVan.NTSTextBoxNum
    Public WithEvents lbXx_ordinap As SytaVan.NTSLabel
    Public WithEvents edXx_ordinap As SytaVan.NTSTextBoxNum
    Public WithEvents lbXx_ordin As SytaVan.NTSLabel
    Public WithEvents edXx_ordin As SytaVan.NTSTextBoxNum
    Public WithEvents lbApx_prenot As SytaVan.NTSLabel
#End Region

End Class
