Partial Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents qt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents upMemo As System.Windows.Forms.Button
    Friend WithEvents downMemo As System.Windows.Forms.Button
    Friend WithEvents cnew As System.Windows.Forms.Button
    Friend WithEvents bag As System.Windows.Forms.TextBox
    Friend WithEvents comm As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents tno As System.Windows.Forms.ComboBox
    Friend WithEvents cNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents totQ As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cDELETE As System.Windows.Forms.Button
    Friend WithEvents print As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents clForm As System.Windows.Forms.Button
    Friend WithEvents new_inv As System.Windows.Forms.Button
    Friend WithEvents totB As System.Windows.Forms.TextBox
    Friend WithEvents SAVE As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cBuy As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pur_gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents delete_item As System.Windows.Forms.Button
    Friend WithEvents bsave_1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents totPeri As System.Windows.Forms.Button
    Friend WithEvents totType As System.Windows.Forms.Button
    Friend WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents totSeller As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents comm1 As System.Windows.Forms.ComboBox
    Friend WithEvents cAdd As System.Windows.Forms.TextBox
    Friend WithEvents amt As System.Windows.Forms.TextBox
    Friend WithEvents rat As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents net As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents less As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents vno As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents rd33 As System.Windows.Forms.RadioButton

    ' Placeholder until the purchase return issue writes the layout.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    End Sub
End Class
