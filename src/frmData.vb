Imports System
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class frmData
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Creates the controls first, then marks the form as not loaded. A Boolean field already
    ''' starts as False, so this line makes that starting state explicit rather than changing it.
    ''' </summary>
    Public Sub New()
        ' Visual Basic requires an explicit MyBase.New call to be the first statement in a
        ' constructor, so the base Form is fully built before InitializeComponent adds controls to
        ' it.
        MyBase.New()

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        m_flgIsLoaded = False

    End Sub

    ''' <summary>
    ''' Only the base form's disposal runs here. The data objects held in the m_obj fields are not
    ''' released by this override, so any cleanup they need has to be added here or done elsewhere.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is True, the base Form also disposes the controls in its Controls
        ' collection. When it is False, the call comes from finalization, and other managed
        ' objects should not be touched.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' These controls are declared WithEvents so that event handlers can attach to them through
    ''' Handles clauses. Renaming a field means changing every Handles clause that names it.
    ''' </summary>
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblShop As System.Windows.Forms.Label
    ''' <summary>
    ''' Unless DropDownStyle is DropDownList, a user can type text that matches no item, so Text and
    ''' SelectedItem can disagree. SelectedIndex can then stay at -1.
    ''' </summary>
    Friend WithEvents cbxShop As System.Windows.Forms.ComboBox
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents txtArticle As System.Windows.Forms.TextBox
    Friend WithEvents cbxUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cbxType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing when no row is selected. Code that reads the
    ''' selection must check for that first, or it will fail on an empty list.
    ''' </summary>
    Friend WithEvents lbxArticles As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Text is always a String. CDbl on an empty box throws InvalidCastException, and Double.Parse
    ''' follows the current culture, so "2,50" reads as 2.5 only where the comma is the decimal
    ''' separator.
    ''' </summary>
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblArticle As System.Windows.Forms.Label
    ''' <summary>
    ''' A MainMenu is attached through the form's Menu property and holds MenuItem objects. It is a
    ''' component rather than a Control, so it is not part of the form's Controls collection.
    ''' </summary>
    Friend WithEvents mnuData As System.Windows.Forms.MainMenu
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteType As System.Windows.Forms.Button
    Friend WithEvents btnAddType As System.Windows.Forms.Button
    Friend WithEvents lbxTypes As System.Windows.Forms.ListBox
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteShopper As System.Windows.Forms.Button
    Friend WithEvents txtStore As System.Windows.Forms.TextBox
    Friend WithEvents lbxStores As System.Windows.Forms.ListBox
    Friend WithEvents btnAddShopper As System.Windows.Forms.Button
    Friend WithEvents btnAddStore As System.Windows.Forms.Button
    Friend WithEvents lbxShoppers As System.Windows.Forms.ListBox
    Friend WithEvents btnDeleteStore As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedIndexChanged fires when code sets SelectedIndex as well as when the user picks an
    ''' item. A handler on this or any other list control therefore also runs during programmatic
    ''' setup.
    ''' </summary>
    Friend WithEvents cbxShoppingSelect As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtShopper As System.Windows.Forms.TextBox
    Friend WithEvents lbxUnits As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnAddUnit As System.Windows.Forms.Button
    Friend WithEvents btnDeleteUnit As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Double shown with plain ToString() keeps its full digits, so a sum such as
    ''' 0.30000000000000004 appears exactly like that. ToString("0.00") would show 0.30 instead.
    ''' </summary>
    Friend WithEvents txtQTY As System.Windows.Forms.TextBox
    Friend WithEvents txtPRX As System.Windows.Forms.TextBox
    Friend WithEvents txtQtyTotal As System.Windows.Forms.TextBox
    Friend WithEvents colPrx As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Setting Visible to False on a panel hides every control inside it. Their own Visible values
    ''' stay unchanged, so they reappear with the panel.
    ''' </summary>
    Friend WithEvents pnlUnits As System.Windows.Forms.Panel
    Friend WithEvents colShop As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlStores As System.Windows.Forms.Panel
    Friend WithEvents pnlTypes As System.Windows.Forms.Panel
    Friend WithEvents pnlShoppers As System.Windows.Forms.Panel
    Friend WithEvents pnlButton1 As System.Windows.Forms.Panel
    Friend WithEvents pnlArticle As System.Windows.Forms.Panel
    Friend WithEvents pnlEdit As System.Windows.Forms.Panel
    Friend WithEvents pnlCreate As System.Windows.Forms.Panel
    Friend WithEvents txtPriceEdit As System.Windows.Forms.TextBox
    Friend WithEvents cbxJobList As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two quantity arrows are PictureBox controls, not Button controls, so their handlers must
    ''' use PictureBox events.
    ''' </summary>
    Friend WithEvents btnQtyUp As System.Windows.Forms.PictureBox
    Friend WithEvents btnQtyDown As System.Windows.Forms.PictureBox
    Friend WithEvents txtQtyEdit As System.Windows.Forms.TextBox
    Friend WithEvents lbxArtEdit As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A ListView shows its column headers only when View is Details. In other views, the subitem
    ''' text under each column is not shown.
    ''' </summary>
    Friend WithEvents lvwShopList As System.Windows.Forms.ListView
    Friend WithEvents pnlButton2 As System.Windows.Forms.Panel
    Friend WithEvents btnPnlShopping As System.Windows.Forms.Button
    Friend WithEvents btnPnlUnits As System.Windows.Forms.Button
    Friend WithEvents btnPnlTypes As System.Windows.Forms.Button
    ''' <summary>
    ''' A ColumnHeader affects a list only after it is added to that ListView's Columns collection.
    ''' Its position there, not the order of these declarations, decides which SubItems index it
    ''' displays.
    ''' </summary>
    Friend WithEvents colArticle As System.Windows.Forms.ColumnHeader
    Friend WithEvents colQty As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPrice As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDeleteCreate As System.Windows.Forms.Button
    Friend WithEvents btnAddCreate As System.Windows.Forms.Button
    Friend WithEvents cbxShoppers As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtShopJob As System.Windows.Forms.TextBox
    Friend WithEvents lvwJobList As System.Windows.Forms.ListView
    Friend WithEvents itmJob As System.Windows.Forms.ColumnHeader
    Friend WithEvents itmShopper As System.Windows.Forms.ColumnHeader
    Friend WithEvents itmDate As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The Text of this box is a String, so a date typed or shown here has to be parsed back before
    ''' it can be used as a DateTime. Text that does not parse makes DateTime.Parse throw a
    ''' FormatException.
    ''' </summary>
    Friend WithEvents txtDateTime As System.Windows.Forms.TextBox
    Friend WithEvents btnDelArt As System.Windows.Forms.Button
    Friend WithEvents btnAddArt As System.Windows.Forms.Button
    Friend WithEvents itmDone As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDone2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDone As System.Windows.Forms.ColumnHeader
    Friend WithEvents colShop2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnMiniShopListShopper As System.Windows.Forms.Button
    ''' <summary>
    ''' Panels group the controls placed on them. Moving or hiding one of the pnlMini panels moves
    ''' or hides all of its child text boxes and buttons together.
    ''' </summary>
    Friend WithEvents pnlMiniShopList As System.Windows.Forms.Panel
    Friend WithEvents cbxMiniShoppers As System.Windows.Forms.ComboBox
    Friend WithEvents btnMiniShopListAdd As System.Windows.Forms.Button
    Friend WithEvents btnMiniShopListCancel As System.Windows.Forms.Button
    Friend WithEvents txtMiniShopList As System.Windows.Forms.TextBox
    Friend WithEvents txtMiniDate As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnMiniAddJob As System.Windows.Forms.Button
    Friend WithEvents colQuant As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnMiniJobShopper As System.Windows.Forms.Button
    Friend WithEvents pnlMiniShopper As System.Windows.Forms.Panel
    Friend WithEvents pnlMiniType As System.Windows.Forms.Panel
    Friend WithEvents pnlMiniStore As System.Windows.Forms.Panel
    Friend WithEvents pnlMiniUnit As System.Windows.Forms.Panel
    Friend WithEvents txtMiniShopper As System.Windows.Forms.TextBox
    Friend WithEvents btnMiniShopperAdd As System.Windows.Forms.Button
    Friend WithEvents btnMiniShopperCancel As System.Windows.Forms.Button
    Friend WithEvents txtMiniType As System.Windows.Forms.TextBox
    Friend WithEvents btnMiniTypeAdd As System.Windows.Forms.Button
    Friend WithEvents btnMiniTypeCancel As System.Windows.Forms.Button
    Friend WithEvents txtMiniStore As System.Windows.Forms.TextBox
    Friend WithEvents btnMiniStoreAdd As System.Windows.Forms.Button
    Friend WithEvents btnMiniStoreCancel As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnMiniUnitCancel As System.Windows.Forms.Button
    Friend WithEvents btnMiniUnitAdd As System.Windows.Forms.Button
    Friend WithEvents txtMiniUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPrxTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnMiniArtType As System.Windows.Forms.Button
    Friend WithEvents btnPnlStores As System.Windows.Forms.Button
    Friend WithEvents btnPnlShoppers As System.Windows.Forms.Button
    ''' <summary>
    ''' Identifiers in Visual Basic are not case-sensitive, so a Handles clause may write this field
    ''' as BtnPnlArticles or btnPnlArticles. Both refer to the same control.
    ''' </summary>
    Friend WithEvents BtnPnlArticles As System.Windows.Forms.Button
    Friend WithEvents btnPnlEdit As System.Windows.Forms.Button
    Friend WithEvents btnPnlCreate As System.Windows.Forms.Button
    Friend WithEvents btnPnlDoCreate As System.Windows.Forms.Button
    Friend WithEvents pnlShopping As System.Windows.Forms.Panel
    Friend WithEvents lvwShoppingList As System.Windows.Forms.ListView
    ''' <summary>
    ''' A MenuItem reports selection through its Click event. Like the MainMenu that owns it, it is
    ''' not in the Controls collection, so code that loops over Controls will not find it.
    ''' </summary>
    Friend WithEvents mnuDataExit As System.Windows.Forms.MenuItem
    Friend WithEvents btnMiniArtUnit As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnMiniArtStore As System.Windows.Forms.Button
#End Region

   
    ''' <summary>
    ''' The field is per instance, so each open frmData keeps its own flag. It holds False right
    ''' after construction.
    ''' </summary>
    Private m_flgIsLoaded As Boolean
    ''' <summary>
    ''' Each form instance starts these values at zero. Because they are Double, repeated sums of
    ''' prices can carry binary rounding. For example, 0.1 + 0.2 gives 0.30000000000000004, so round
    ''' the result before showing or comparing totals.
    ''' </summary>
    Private m_dblPRX As Double = 0
    Private m_dblQTY As Double = 0
    ''' <summary>
    ''' Both totals start at zero in every new form, and they are not Shared, so nothing carries
    ''' over from an earlier form. Some values add exactly: 1.5 has an exact binary form, so 1.5 +
    ''' 1.5 + 1.5 gives exactly 4.5.
    ''' </summary>
    Private m_dblTotalQty As Double = 0
    Private m_dblTotalPrx As Double = 0
    ''' <summary>
    ''' Neither this declaration nor the constructor assigns this flag, so it starts as False
    ''' because that is the default for Boolean fields.
    ''' </summary>
    Private m_flgManager As Boolean

End Class
