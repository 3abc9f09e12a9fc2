Option Strict On
Option Explicit On

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
Partial Public Class AssetVerification
    Inherits System.Windows.Controls.Page
    Implements System.Windows.Markup.IComponentConnector
    
    
    #ExternalSource("..\..\AssetVerification.xaml",19)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label1 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",20)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents cboCity As System.Windows.Controls.ComboBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",21)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label2 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",22)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents cboLocation As System.Windows.Controls.ComboBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",23)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label3 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",24)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents cboBuilding As System.Windows.Controls.ComboBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",25)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label4 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",26)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents cboFloor As System.Windows.Controls.ComboBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",27)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label5 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",28)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents cboOffice As System.Windows.Controls.ComboBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",29)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label6 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",30)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtTagNumber As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",31)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label7 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",32)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtAssetNumber As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",33)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label8 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",34)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label9 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",35)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label10 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",36)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtDescription As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",37)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label11 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",38)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtSerialNumber As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",39)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label12 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",40)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtBookType As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",41)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents btnModifyInfo As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",42)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents btnClear As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",43)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents btnSave As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",44)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents brdStatus As System.Windows.Controls.Border
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",45)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents lblStatus As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",46)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents btnPrintLabel As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",47)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents TabControl1 As System.Windows.Controls.TabControl
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",48)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents TabItem2 As System.Windows.Controls.TabItem
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",51)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents lstAssetRemaining As System.Windows.Controls.ListBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",52)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtAssetRemaining As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",53)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents btnLoadRemainingRecords As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",54)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents lblRemainingCount As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",56)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents TabItem3 As System.Windows.Controls.TabItem
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",59)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents lstAssetFound As System.Windows.Controls.ListBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",60)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtAssetFound As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",61)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents btnLoadRecordsFound As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",62)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents lblFoundCount As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",64)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents TabItem4 As System.Windows.Controls.TabItem
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",67)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents lstAssetRelocated As System.Windows.Controls.ListBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",68)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtAssetRelocated As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",69)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents btnLoadRecordsRelocated As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",70)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents lblRelocatedCount As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",72)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents TabItem1 As System.Windows.Controls.TabItem
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",75)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents lstAssetTotal As System.Windows.Controls.ListBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",76)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtFindAssetTotal As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",77)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents btnLoadTotalRecords As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",78)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents lblTotalCount As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",80)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents btnReconsile As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",84)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents Label13 As System.Windows.Controls.Label
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",85)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtRemarks As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",86)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtID As System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",87)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents cboMajorCategory As System.Windows.Controls.ComboBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",88)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents cboMinorCategory As System.Windows.Controls.ComboBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",89)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents chkAuto As System.Windows.Controls.CheckBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",90)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents btnStart As System.Windows.Controls.Button
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",91)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents BrdReplace As System.Windows.Controls.Border
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\AssetVerification.xaml",92)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents lblReplace As System.Windows.Controls.Label
    
    #End ExternalSource
    
    Private _contentLoaded As Boolean
    
    '''<summary>
    '''InitializeComponent
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>  _
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Dim resourceLocater As System.Uri = New System.Uri("/ALLETO-Asset;component/assetverification.xaml", System.UriKind.Relative)
        
        #ExternalSource("..\..\AssetVerification.xaml",1)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
        
        #End ExternalSource
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Maintainability", "CA1502:AvoidExcessiveComplexity"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1800:DoNotCastUnnecessarily")>  _
    Sub System_Windows_Markup_IComponentConnector_Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        If (connectionId = 1) Then
            Me.Label1 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 2) Then
            Me.cboCity = CType(target,System.Windows.Controls.ComboBox)
            Return
        End If
        If (connectionId = 3) Then
            Me.Label2 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 4) Then
            Me.cboLocation = CType(target,System.Windows.Controls.ComboBox)
            Return
        End If
        If (connectionId = 5) Then
            Me.Label3 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 6) Then
            Me.cboBuilding = CType(target,System.Windows.Controls.ComboBox)
            Return
        End If
        If (connectionId = 7) Then
            Me.Label4 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 8) Then
            Me.cboFloor = CType(target,System.Windows.Controls.ComboBox)
            Return
        End If
        If (connectionId = 9) Then
            Me.Label5 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 10) Then
            Me.cboOffice = CType(target,System.Windows.Controls.ComboBox)
            Return
        End If
        If (connectionId = 11) Then
            Me.Label6 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 12) Then
            Me.txtTagNumber = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 13) Then
            Me.Label7 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 14) Then
            Me.txtAssetNumber = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 15) Then
            Me.Label8 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 16) Then
            Me.Label9 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 17) Then
            Me.Label10 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 18) Then
            Me.txtDescription = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 19) Then
            Me.Label11 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 20) Then
            Me.txtSerialNumber = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 21) Then
            Me.Label12 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 22) Then
            Me.txtBookType = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 23) Then
            Me.btnModifyInfo = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 24) Then
            Me.btnClear = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 25) Then
            Me.btnSave = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 26) Then
            Me.brdStatus = CType(target,System.Windows.Controls.Border)
            Return
        End If
        If (connectionId = 27) Then
            Me.lblStatus = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 28) Then
            Me.btnPrintLabel = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 29) Then
            Me.TabControl1 = CType(target,System.Windows.Controls.TabControl)
            Return
        End If
        If (connectionId = 30) Then
            Me.TabItem2 = CType(target,System.Windows.Controls.TabItem)
            Return
        End If
        If (connectionId = 31) Then
            Me.lstAssetRemaining = CType(target,System.Windows.Controls.ListBox)
            Return
        End If
        If (connectionId = 32) Then
            Me.txtAssetRemaining = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 33) Then
            Me.btnLoadRemainingRecords = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 34) Then
            Me.lblRemainingCount = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 35) Then
            Me.TabItem3 = CType(target,System.Windows.Controls.TabItem)
            Return
        End If
        If (connectionId = 36) Then
            Me.lstAssetFound = CType(target,System.Windows.Controls.ListBox)
            Return
        End If
        If (connectionId = 37) Then
            Me.txtAssetFound = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 38) Then
            Me.btnLoadRecordsFound = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 39) Then
            Me.lblFoundCount = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 40) Then
            Me.TabItem4 = CType(target,System.Windows.Controls.TabItem)
            Return
        End If
        If (connectionId = 41) Then
            Me.lstAssetRelocated = CType(target,System.Windows.Controls.ListBox)
            Return
        End If
        If (connectionId = 42) Then
            Me.txtAssetRelocated = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 43) Then
            Me.btnLoadRecordsRelocated = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 44) Then
            Me.lblRelocatedCount = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 45) Then
            Me.TabItem1 = CType(target,System.Windows.Controls.TabItem)
            Return
        End If
        If (connectionId = 46) Then
            Me.lstAssetTotal = CType(target,System.Windows.Controls.ListBox)
            Return
        End If
        If (connectionId = 47) Then
            Me.txtFindAssetTotal = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 48) Then
            Me.btnLoadTotalRecords = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 49) Then
            Me.lblTotalCount = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 50) Then
            Me.btnReconsile = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 51) Then
            Me.Label13 = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 52) Then
            Me.txtRemarks = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 53) Then
            Me.txtID = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 54) Then
            Me.cboMajorCategory = CType(target,System.Windows.Controls.ComboBox)
            Return
        End If
        If (connectionId = 55) Then
            Me.cboMinorCategory = CType(target,System.Windows.Controls.ComboBox)
            Return
        End If
        If (connectionId = 56) Then
            Me.chkAuto = CType(target,System.Windows.Controls.CheckBox)
            Return
        End If
        If (connectionId = 57) Then
            Me.btnStart = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 58) Then
            Me.BrdReplace = CType(target,System.Windows.Controls.Border)
            Return
        End If
        If (connectionId = 59) Then
            Me.lblReplace = CType(target,System.Windows.Controls.Label)
            Return
        End If
        Me._contentLoaded = true
    End Sub
End Class
