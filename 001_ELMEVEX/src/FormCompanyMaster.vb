Imports System.Data.SqlClient
Imports System.Drawing.Image


Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormCompanyMaster
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class bind with Handles clauses, so renaming or
    ''' removing a field also breaks every handler that names it.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolBar raises one ButtonClick event for all its buttons, so the nine buttons below can
    ''' only be told apart by comparing the clicked button with these fields.
    ''' </summary>
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents TextBoxPhone As System.Windows.Forms.TextBox
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Friend WithEvents TextBoxEmailid As System.Windows.Forms.TextBox
    Friend WithEvents LabelEamilId As System.Windows.Forms.Label
    Friend WithEvents txtCINNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelTINNo As System.Windows.Forms.Label
    Friend WithEvents LabelAreaCode As System.Windows.Forms.Label
    Friend WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelCountry As System.Windows.Forms.Label
    Friend WithEvents txtIECode As System.Windows.Forms.TextBox
    Friend WithEvents LabelCST As System.Windows.Forms.Label
    Friend WithEvents LabelState As System.Windows.Forms.Label
    Friend WithEvents txtGSTIN As System.Windows.Forms.TextBox
    Friend WithEvents LabelTNGST As System.Windows.Forms.Label
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TextboxName As System.Windows.Forms.TextBox
    Friend WithEvents LabelContactPerson As System.Windows.Forms.Label
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents TextBoxFax As System.Windows.Forms.TextBox
    Friend WithEvents LabelFax As System.Windows.Forms.Label
    Friend WithEvents TextBoxZipCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxWebSit As System.Windows.Forms.TextBox
    Friend WithEvents LabelWebSit As System.Windows.Forms.Label
    Friend WithEvents LabelFilePath As System.Windows.Forms.Label
    Friend WithEvents LabelFileName As System.Windows.Forms.Label
    Friend WithEvents PictureBoxlogo As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonClearImage As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadImage As System.Windows.Forms.Button
    Friend WithEvents OFDImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LinkLabelNotFound As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Textboxbanner As System.Windows.Forms.TextBox
    Friend WithEvents PanelImage As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The port is entered as free text, so any code that reads it must handle an empty or
    ''' non-numeric value before using it as a number.
    ''' </summary>
    Friend WithEvents txtSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMailPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkCCRequired As System.Windows.Forms.CheckBox
    Friend WithEvents chkSSLRequired As System.Windows.Forms.CheckBox
    Friend WithEvents txtCCEmailId As System.Windows.Forms.TextBox
    Friend WithEvents txtBank As System.Windows.Forms.TextBox
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents txtPanNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAccNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPANNo As System.Windows.Forms.Label
    Friend WithEvents lblAccNo As System.Windows.Forms.Label
    Friend WithEvents txtIFSC As System.Windows.Forms.TextBox
    Friend WithEvents lblIFSC As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelZipCode As System.Windows.Forms.Label
    Friend WithEvents TextBoxAreaCode As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker's Value is a DateTime and can never be Nothing, so an expiry or issue date
    ''' the user never set cannot be told apart from a chosen one by Value alone.
    ''' </summary>
    Friend WithEvents DTPExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPIssueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Country, state and city are combo boxes, so their text can differ from the items in their
    ''' lists unless each box's style limits input to those items.
    ''' </summary>
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBanner As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents lblPrefix As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnBannerClearImage As System.Windows.Forms.Button
    Friend WithEvents BtnBannerLoadImage As System.Windows.Forms.Button
    Friend WithEvents LabelBannerFilePath As System.Windows.Forms.Label
    Friend WithEvents LabelBannerFileName As System.Windows.Forms.Label
    Friend WithEvents LinkLabelBannerImg As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBoxBannerlogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtboxdrugno As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxAPIpassword As System.Windows.Forms.TextBox
    Friend WithEvents LabelPasswordAPI As System.Windows.Forms.Label
    Friend WithEvents TextBoxAPIusername As System.Windows.Forms.TextBox
    Friend WithEvents labelAPIuser As System.Windows.Forms.Label
    Friend WithEvents CmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelUdhayamRN As System.Windows.Forms.Label
    Friend WithEvents txtboxUdhayamRegNo As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSuffix As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Fields declared with Dim are private to this class, so only this class, including its other
    ''' partial parts, can read or change them.
    ''' </summary>
    Dim OpType As String
    Dim InitialDir As String
    ''' <summary>
    ''' Image implements IDisposable, so when the logo or banner image is replaced, the old one
    ''' keeps its resources until it is disposed or collected.
    ''' </summary>
    Dim TempImg As Image
    Dim TempBanImg As Image
    Dim Talt As Integer
    ''' <summary>
    ''' The DataSet holds its rows in memory until it is replaced, so it does not change when the
    ''' database changes later.
    ''' </summary>
    Dim StateDS As DataSet
End Class
End Namespace
