' Declares the fields of a child form built on FRM__CHIL: a toolbar, a top panel of labels, and a
' grid, grLotc, with its view grvLotc. The grid columns come in four blocks of 24 two-digit
' numbered columns (apt_esist, apt_prenot, apt_ordin, apt_impeg) plus five columns for commeca,
' lotto and ubicaz. Alongside them sit references to a CLEMGARMD object and CLE__CLDP call
' parameters, four Boolean flags, and a DataSet with a BindingSource. Dispose frees the components
' container before handing off to the base form.
Imports SytaVan.CLN__STD
Imports System.Data.SqlClient
Imports SytaVan.CLE__CLDP
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.String
Imports System.Data.Odbc

Partial Public Class FRMMGLOTC
    Inherits FRM__CHIL

    ''' <summary>
    ''' Every control field is declared WithEvents, so methods elsewhere in this partial class can
    ''' attach to their events with Handles clauses; assigning a new object to such a field moves
    ''' those handlers to the new object.
    ''' </summary>
    Public WithEvents NtsBarManager1 As NTSBarManager
    Public WithEvents tlbMain As NTSBar
    Public WithEvents tlbEsci As NTSBarButtonItem
    ''' <summary>
    ''' DevExpress bar managers use one BarDockControl per form edge to host docked bars, hence four
    ''' of them: top, bottom, left and right.
    ''' </summary>
    Public WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The labels come in three sets of three (lbXx_, lbAr_ and plain lb), each set covering fase,
    ''' magaz and codart.
    ''' </summary>
    Public WithEvents pnTop As SytaVan.NTSPanel
    Public WithEvents lbXx_fase As SytaVan.NTSLabel
    Public WithEvents lbXx_magaz As SytaVan.NTSLabel
    Public WithEvents lbXx_codart As SytaVan.NTSLabel
    Public WithEvents lbAr_fase As SytaVan.NTSLabel
    Public WithEvents lbAr_magaz As SytaVan.NTSLabel
    Public WithEvents lbAr_codart As SytaVan.NTSLabel
    Public WithEvents lbFase As SytaVan.NTSLabel
    Public WithEvents lbMagaz As SytaVan.NTSLabel
    Public WithEvents lbCodart As SytaVan.NTSLabel
    Public WithEvents grLotc As SytaVan.NTSGrid
    Public WithEvents grvLotc As SytaVan.NTSGridView
    ''' <summary>
    ''' On-hand quantity columns, numbered 01 to 24, one per period.
    ''' </summary>
    Public WithEvents apt_esist01 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist02 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist03 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist04 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist05 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist06 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist07 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist08 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist09 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist10 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist11 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist12 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist13 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist14 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist15 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist16 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist17 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist18 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist19 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist20 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist21 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist22 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist23 As SytaVan.NTSGridColumn
    Public WithEvents apt_esist24 As SytaVan.NTSGridColumn
    ''' <summary>
    ''' The three toolbar buttons are declared as SytaVan.NTSBarButtonItem, the same type as tlbEsci
    ''' above, so they behave like the other toolbar items.
    ''' </summary>
    Public WithEvents tlbCommessa As SytaVan.NTSBarButtonItem
    Public WithEvents tlbUbicazioni As SytaVan.NTSBarButtonItem
    Public WithEvents tlbLotti As SytaVan.NTSBarButtonItem
    ''' <summary>
    ''' Commeca and lotto each have both an apt_ and an xx_ column, while ubicaz has only
    ''' apt_ubicaz.
    ''' </summary>
    Public WithEvents apt_commeca As SytaVan.NTSGridColumn
    Public WithEvents xx_commeca As SytaVan.NTSGridColumn
    Public WithEvents apt_lotto As SytaVan.NTSGridColumn
    Public WithEvents xx_lotto As SytaVan.NTSGridColumn
    Public WithEvents apt_ubicaz As SytaVan.NTSGridColumn
    ''' <summary>
    ''' apt_prenot, apt_ordin and apt_impeg repeat the 01 to 24 numbering of apt_esist, giving 96
    ''' numbered columns. A column name built from an index must pad it to two digits, so index 7
    ''' gives apt_prenot07, not apt_prenot7.
    ''' </summary>
    Public WithEvents apt_prenot01 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot02 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot03 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot04 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot05 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot06 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot07 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot08 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot09 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot10 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot11 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot12 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot13 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot14 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot15 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot16 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot17 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot18 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot19 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot20 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot21 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot22 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot23 As SytaVan.NTSGridColumn
    Public WithEvents apt_prenot24 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin01 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin02 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin03 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin04 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin05 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin06 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin07 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin08 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin09 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin10 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin11 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin12 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin13 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin14 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin15 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin16 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin17 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin18 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin19 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin20 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin21 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin22 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin23 As SytaVan.NTSGridColumn
    Public WithEvents apt_ordin24 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg01 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg02 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg03 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg04 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg05 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg06 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg07 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg08 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg09 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg10 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg11 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg12 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg13 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg14 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg15 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg16 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg17 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg18 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg19 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg20 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg21 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg22 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg23 As SytaVan.NTSGridColumn
    Public WithEvents apt_impeg24 As SytaVan.NTSGridColumn

    ''' <summary>
    ''' These are reference fields with no initializer, so they start as Nothing and must be
    ''' assigned before any member is called on them.
    ''' </summary>
    Public oCleArmd As CLEMGARMD
    Public oCallParams As CLE__CLDP

    ''' <summary>
    ''' All four flags start as False. bOnLoading is set explicitly, and the others would default to
    ''' False anyway.
    ''' </summary>
    Public bOnLoading As Boolean = False
    Public bGescomm As Boolean = False
    Public bGeslotti As Boolean = False
    Public bGesubic As Boolean = False

    ''' <summary>
    ''' Both objects are created by the field initializers, which run when the form is constructed,
    ''' so dsLotc and dcLotc are never Nothing unless some code replaces them.
    ''' </summary>
    Public dsLotc As New DataSet
    Public dcLotc As New BindingSource

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor. Its body is empty, so
    ''' apart from the FRM__CHIL constructor the only setup it performs is the field initializers
    ''' (the flags, dsLotc and dcLotc).
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose (disposing True), not on the
        ' finalizer path, where managed objects must not be touched. The Nothing check covers a
        ' form whose components container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether disposing is True or False, so FRM__CHIL and the underlying
        ' Form always get to release their own resources after this class has released its own.
        MyBase.Dispose(disposing)
    End Sub

End Class
