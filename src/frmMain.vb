<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Components created with this container are disposed together with it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, and WithEvents lets
    ''' methods in any part of this partial class bind to its events with a Handles clause.
    ''' </summary>
    Friend WithEvents TabAObyte0 As System.Windows.Forms.TabPage
    Friend WithEvents TabAObyte1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal limited by Minimum and Maximum; the arrows stop at those
    ''' limits, while assigning a Value outside them throws ArgumentOutOfRangeException rather than
    ''' clamping.
    ''' </summary>
    Friend WithEvents nupdnSD As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSD As System.Windows.Forms.TextBox
    Friend WithEvents lblSD As System.Windows.Forms.Label
    ''' <summary>
    ''' Reassigning a WithEvents field, such as this TabControl, detaches the Handles-bound handlers
    ''' from the old object and attaches them to the new one; assigning Nothing leaves them
    ''' detached.
    ''' </summary>
    Friend WithEvents TabAccuStep As System.Windows.Forms.TabControl
    Friend WithEvents TabAccuSETUP As System.Windows.Forms.TabPage
    Friend WithEvents nupdnEL As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtEL As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Label does not take focus, so keyboard navigation passes over it to the next control in
    ''' tab order.
    ''' </summary>
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents nupdnAS As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtAS As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabAccuOperation As System.Windows.Forms.TabPage
    Friend WithEvents TabAccuSTATUS As System.Windows.Forms.TabPage
    Friend WithEvents txtST As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents nupdnMF As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMF As System.Windows.Forms.TextBox
    Friend WithEvents lblMF As System.Windows.Forms.Label
    Friend WithEvents nupdnMU As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMU As System.Windows.Forms.TextBox
    Friend WithEvents lblMU As System.Windows.Forms.Label
    Friend WithEvents nupdnLT As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtLT As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblCF As System.Windows.Forms.Label
    Friend WithEvents txtLR As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents nupdnLG As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtLG As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents nupdnLD As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtLD As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtLL As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents nupdnCB As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtCB As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Button raises Click both for a mouse click and for Space or Enter while it has focus, so a
    ''' handler bound to Click covers both.
    ''' </summary>
    Friend WithEvents cmdCF As System.Windows.Forms.Button
    ''' <summary>
    ''' The eight check boxes that follow have suffixes running 1, 2, 4 up to 128 but are declared
    ''' out of that order; field order here has no effect on tab order or layout, which TabIndex and
    ''' Location set.
    ''' </summary>
    Friend WithEvents chkST2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkST1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkST4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkST16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkST8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkST128 As System.Windows.Forms.CheckBox
    Friend WithEvents chkST64 As System.Windows.Forms.CheckBox
    Friend WithEvents chkST32 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Unless ThreeState is set, a CheckBox toggles only between checked and unchecked, so Checked
    ''' alone describes its state.
    ''' </summary>
    Friend WithEvents chkMU As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtAF As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents nupdnAA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtAA As System.Windows.Forms.TextBox
    Friend WithEvents nupdnAD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtMSKft As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ToolStripMenuItem raises Click when chosen; with CheckOnClick off, its Checked state
    ''' changes only when code sets it.
    ''' </summary>
    Friend WithEvents mnuErrCodes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSVdisabled As System.Windows.Forms.Label
    Friend WithEvents mnuSVdisable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkAO1024 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This item and mnuDEBUG are separate objects, so a handler bound to one's Click does not run
    ''' for the other unless its Handles clause lists both.
    ''' </summary>
    Friend WithEvents DebugToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDEBUG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReadWriteDG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettingsOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveSettings As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' As with ofdOpenApp, FileName is meaningful only after ShowDialog returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents sfdSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuLive As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Setting Enabled to False on a GroupBox makes every child report itself disabled without
    ''' changing the children's own settings, so re-enabling the GroupBox restores them as they
    ''' were.
    ''' </summary>
    Friend WithEvents fraAnaCts As System.Windows.Forms.GroupBox
    Friend WithEvents mnuRCLdisable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fraAI As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TextBox.Text is a String; assigning new text raises TextChanged even when code, not the
    ''' user, makes the change, so a handler on that event also runs for programmatic updates.
    ''' </summary>
    Friend WithEvents txtAI As System.Windows.Forms.TextBox
    Friend WithEvents mnuApplications As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuASC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuASM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuASO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAST As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRefreshControls As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents nupdnSS As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSS As System.Windows.Forms.TextBox
    Friend WithEvents lblSS As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCA2 As System.Windows.Forms.TextBox
    Friend WithEvents nupdnCA2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSL As System.Windows.Forms.TextBox
    Friend WithEvents lblSL As System.Windows.Forms.Label
    Friend WithEvents cmdSL As System.Windows.Forms.Button
    ''' <summary>
    ''' A RadioButton with AutoCheck on clears every other AutoCheck RadioButton in the same parent
    ''' container when it is checked, so the parent, not the field name, decides which buttons
    ''' exclude each other.
    ''' </summary>
    Friend WithEvents radASVapp As System.Windows.Forms.RadioButton
    Friend WithEvents nupdnLS As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtLS As System.Windows.Forms.TextBox
    Friend WithEvents lblLS As System.Windows.Forms.Label
    Friend WithEvents fraES As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The four radES buttons, declared in the order 2, 1, 0, 3, each raise CheckedChanged both for
    ''' the button becoming checked and for the one being cleared, so a shared handler must test
    ''' Checked to tell the cases apart.
    ''' </summary>
    Friend WithEvents radES2 As System.Windows.Forms.RadioButton
    Friend WithEvents radES1 As System.Windows.Forms.RadioButton
    Friend WithEvents radES0 As System.Windows.Forms.RadioButton
    Friend WithEvents radES3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblSP As System.Windows.Forms.Label
    Friend WithEvents nupdnSP As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSP As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Class-level Dim fields are Private and not WithEvents, unlike the controls above, so no
    ''' Handles clause can bind to them. They start at their type defaults: Nothing for Image and
    ''' String, 0 for Single, False for Boolean.
    ''' </summary>
    Dim Image1 As Image
    ''' <summary>
    ''' Both Image fields hold GDI+ resources that are released by Dispose. Assigning a new image to
    ''' one of them does not dispose the image it replaces.
    ''' </summary>
    Dim Image2 As Image
    ''' <summary>
    ''' Single holds about 7 significant digits. At a magnitude of 86,400, neighbouring Single
    ''' values are 2^-7, about 0.0078, apart. A difference taken between two values that large keeps
    ''' only that resolution, where Double would keep about 16 digits.
    ''' </summary>
    Dim sngEndElap As Single
    ''' <summary>
    ''' As a Single field it starts at 0, so a difference taken against it before it is assigned
    ''' measures from zero rather than from a real start time.
    ''' </summary>
    Dim sngStartElap As Single
    Dim sngTestElap As Single
    ''' <summary>
    ''' A String field starts as Nothing, so calling an instance member such as Length on it before
    ''' assignment throws NullReferenceException, while the Visual Basic Len function returns 0 for
    ''' it.
    ''' </summary>
    Dim Garbage As String
    ''' <summary>
    ''' These fields belong to each frmMain instance rather than being Shared, so a second instance
    ''' of the form keeps its own flags and timings.
    ''' </summary>
    Dim blnACK As Boolean
    Dim blnParty As Boolean
    ''' <summary>
    ''' Being Private, blnRecallOnSet can be read and set by methods in any file of this partial
    ''' class, but not by other classes.
    ''' </summary>
    Dim blnRecallOnSet As Boolean
End Class
