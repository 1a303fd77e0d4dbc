''' <summary>
''' Runs a Windows form that connects through the Control_* functions, polls one characteristic's
''' values on a timer, and pushes edited values back when their buttons are pressed.
''' Start_Stop_Click opens the connection with the host and port text boxes, reveals the groups, and
''' starts Timer1; the same button later closes it. The Start_Stop caption doubles as the connection
''' state, and FormClosing reads it to decide whether a shutdown is needed. Each timer tick
''' refreshes the labels when CheckBox1 is checked, then drains queued trigger values into ListBox1.
''' Every call passes 0 as its first argument, the same value given to Control_Init.
''' </summary>
Public Class Form1


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All value labels get the same background as the form and the same red foreground.
        Me.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)

        lbMeaval.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbMeaval.ForeColor = Color.FromArgb(&HC8, &H0, &H0)

        lbNom.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbNom.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbOSG.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbOSG.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbOEG.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbOEG.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbUEG.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbUEG.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbUSG.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbUSG.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbMaster1.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbMaster1.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbMaster2.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbMaster2.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbUnit.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbUnit.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbCharName.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbCharName.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbRes.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbRes.ForeColor = Color.FromArgb(&HC8, &H0, &H0)

        lbR1.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbR1.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbRi18.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbRi18.ForeColor = Color.FromArgb(&HC8, &H0, &H0)

        lbTestOrder.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbTestOrder.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbTestScheme.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbTestScheme.ForeColor = Color.FromArgb(&HC8, &H0, &H0)
        lbTestStep.BackColor = Color.FromArgb(&HF0, &HE9, &HD0)
        lbTestStep.ForeColor = Color.FromArgb(&HC8, &H0, &H0)

        ' The groups and the polling checkbox stay hidden until a connection succeeds, so no Set
        ' or Get button can run before Control_Init.
        GroupBox1.Visible = False
        GroupBox2.Visible = False
        GroupBox3.Visible = False
        GroupBox4.Visible = False
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False

        CheckBox1.Visible = False


    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' A "Stop" caption means Control_Init succeeded and the timer is running, so only then is
        ' Control_DeInit called.
        If Start_Stop.Text = "Stop" Then
            Control_DeInit(0)
            Timer1.Enabled = False
        End If

    End Sub

    Private Sub Start_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Stop.Click

        If Start_Stop.Text = "Start" Then
            ' CShort converts the port text before the call, so non-numeric text or a value
            ' outside the Short range, such as "70000", throws before any connection attempt. Only
            ' return codes 1 and 2 abort. Any other value, including 0, falls through to the
            ' connected state.
            Select Case Control_Init(0, TextBox1.Text, CShort(TextBox2.Text))
                Case 1
                    MsgBox("Connection could not be created")
                    Exit Sub
                Case 2
                    MsgBox("Wrong Hostname / IP-Address")
                    Exit Sub

            End Select

            ' The caption change is what later routes clicks and FormClosing to the disconnect
            ' branch.
            Start_Stop.Text = "Stop"
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            GroupBox1.Visible = True
            GroupBox2.Visible = True
            GroupBox3.Visible = True
            GroupBox4.Visible = True
            GroupBox5.Visible = True
            GroupBox6.Visible = True
            GroupBox7.Visible = True
            CheckBox1.Visible = True
            ' Polling is switched on by default, and the trigger log is cleared on each new
            ' connection.
            CheckBox1.Checked = True
            ListBox1.Items.Clear()

            Timer1.Enabled = True
        Else
            ' Disconnecting reverses the connect steps, hides the groups again, and stops the
            ' timer after Control_DeInit so no tick polls a closed connection.
            Start_Stop.Text = "Start"
            TextBox1.Enabled = True
            TextBox2.Enabled = True
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Visible = False
            GroupBox5.Visible = False
            GroupBox6.Visible = False
            GroupBox7.Visible = False
            CheckBox1.Visible = False

            Control_DeInit(0)
            Timer1.Enabled = False
        End If

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim gtrig_char As Short
        Dim measval As Double
        Dim ReturnMsg As String
        Dim res As Short
        Dim resoultion As Short
        Dim nominal As Single
        Dim str As System.Text.StringBuilder = New System.Text.StringBuilder(100)

        ' With CheckBox1 unchecked, the label refresh is skipped, but the trigger queue below is
        ' still drained on every tick.
        If CheckBox1.Checked = False Then
            GoTo notrig
        End If


        '********GET ACTUAL MEASURING VALUE **************
        res = Control_GetActCharValue(0, 1, measval)
        If res = 0 Then
            lbMeaval.Text = measval.ToString

        Else
            lbMeaval.Text = "Error " & res.ToString

        End If
        'Get Nominal Reference 
        res = Control_Get_Nominal(0, 1, nominal)
        If res = 0 Then
            lbNom.Text = nominal.ToString

        Else
            lbNom.Text = "Error " & res.ToString

        End If

        'Get Upper Specification Limit
        res = Control_Get_USL(0, 1, nominal)
        If res = 0 Then
            lbOSG.Text = nominal.ToString
        Else
            lbOSG.Text = "Error " & res.ToString

        End If

        'Get Upper Warning Limit
        res = Control_Get_UCL(0, 1, nominal)
        If res = 0 Then
            lbOEG.Text = nominal.ToString
        Else
            lbOEG.Text = "Error " & res.ToString

        End If

        'Get Lower Warning Limit
        res = Control_Get_LCL(0, 1, nominal)
        If res = 0 Then
            lbUEG.Text = nominal.ToString
        Else
            lbUEG.Text = "Error " & res.ToString

        End If

        'Get Lower Specification Limit
        res = Control_Get_LSL(0, 1, nominal)
        If res = 0 Then
            lbUSG.Text = nominal.ToString
        Else
            lbUSG.Text = "Error " & res.ToString

        End If

        'Get Master 1 Reference
        res = Control_Get_Master1(0, 1, nominal)
        If res = 0 Then
            lbMaster1.Text = nominal.ToString
        Else
            lbMaster1.Text = "Error " & res.ToString

        End If

        'Get Master 2 Reference
        res = Control_Get_Master2(0, 1, nominal)
        If res = 0 Then
            lbMaster2.Text = nominal.ToString
        Else
            lbMaster2.Text = "Error " & res.ToString

        End If

        'Get Unit of Gage Characteristic
        res = Control_Get_CharUnit(0, 1, str)
        If res = 0 Then
            lbUnit.Text = str.ToString
        Else
            lbUnit.Text = "Error " & res.ToString

        End If

        'Get Characteristic Name
        res = Control_Get_CharName(0, 1, str)
        If res = 0 Then
            lbCharName.Text = str.ToString
        Else
            lbCharName.Text = "Error " & res.ToString

        End If

        'Get Characteristic Resoultion
        res = Control_Get_Resolution(0, 1, resoultion)
        If res = 0 Then
            lbRes.Text = resoultion.ToString
        Else
            lbRes.Text = "Error " & res.ToString

        End If

        'GET REGISTER R1
        res = Control_GetRegister(0, 1, measval)
        If res = 0 Then
            lbR1.Text = measval.ToString
        Else
            lbR1.Text = "Error " & res.ToString
        End If

        'GET REFERENCE INFO DATASET 18
        res = Control_Read_RIDataSet(0, 18, 0, str)
        If res = 0 Then
            lbRi18.Text = str.ToString
        Else
            lbRi18.Text = "Error " & res.ToString
        End If
        'Get Actual Test Order
        res = Control_Get_ActTestOrder(0, str)
        If res = 0 Then
            lbTestOrder.Text = str.ToString
        Else
            lbTestOrder.Text = "Error " & res.ToString
        End If
        'Get Actual Test Scheme
        res = Control_Get_ActTestScheme(0, str)
        If res = 0 Then
            lbTestScheme.Text = str.ToString
        Else
            lbTestScheme.Text = "Error " & res.ToString
        End If
        'Get Actual test step
        res = Control_Get_ActTestStep(0, str)
        If res = 0 Then
            lbTestStep.Text = str.ToString
        Else
            lbTestStep.Text = "Error " & res.ToString
        End If
notrig:

        ' Reads queued trigger entries until the call returns non-zero, so a single tick can add
        ' several rows. For example, a characteristic of 2 with a value of 1.5 adds "C2   /
        ' 1.5".
        Do While Control_Get_GTrigVal(0, gtrig_char, measval) = 0
            ReturnMsg = "C" & gtrig_char.ToString & "   /   " & measval.ToString
            ListBox1.Items.Add(ReturnMsg)
            ' Selecting the newest item scrolls the list so the latest entry stays visible.
            ListBox1.SelectedIndex = ListBox1.Items.Count - 1
        Loop

    End Sub
    ''' <summary>
    ''' Each Set handler converts its text box with CDbl, CSng or CShort before calling, so invalid
    ''' text throws instead of reaching the call. The Short return value is not checked.
    ''' </summary>
    Private Sub SetR1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetR1.Click
        Control_SetRegister(0, 1, CDbl(tbR1.Text))
    End Sub


    Private Sub SetNom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetNom.Click
        Control_Set_Nominal(0, 1, CSng(tbNom.Text))
    End Sub

    Private Sub SetOSG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetOSG.Click
        Control_Set_USL(0, 1, CSng(tbOSG.Text))
    End Sub
    Private Sub SetOEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetOEG.Click
        Control_Set_UCL(0, 1, CSng(tbOEG.Text))
    End Sub

    Private Sub SetUEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetUEG.Click
        Control_Set_LCL(0, 1, CSng(tbUEG.Text))
    End Sub
    Private Sub SetUSG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetUSG.Click
        Control_Set_LSL(0, 1, CSng(tbUSG.Text))
    End Sub
    Private Sub SetMaster1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetMaster1.Click
        Control_Set_Master1(0, 1, CSng(tbMaster1.Text))
    End Sub
    Private Sub SetMaster2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetMaster2.Click
        Control_Set_Master2(0, 1, CSng(tbMaster2.Text))
    End Sub

    Private Sub SetUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetUnit.Click
        Control_Set_CharUnit(0, 1, tbUnit.Text)
    End Sub


    Private Sub SetCharName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetCharName.Click
        ' InputBox returns an empty string when cancelled, and that empty name is still passed on.
        Dim name As String = InputBox("Name of Characteristic C1 ?")
        Control_Set_CharName(0, 1, name)
    End Sub

    Private Sub SetRes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRes.Click
        Control_Set_Resolution(0, 1, CShort(tbRes.Text))
    End Sub

    Private Sub SetRi18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRi18.Click
        ' Uses the same dataset and index arguments as the read in Timer1_Tick, so the label shows
        ' this value after the next tick.
        Control_Set_RIDataSet(0, 18, 0, tbRi18.Text)
    End Sub

    Private Sub TestOrderChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestOrderChange.Click
        Control_ChangeTestOrder(0, tbTestOrder.Text)
    End Sub

    ''' <summary>
    ''' Collects test order names by calling the getter repeatedly until it returns non-zero.
    ''' </summary>
    Private Sub GetList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetList.Click

        Dim ret As Short
        Dim str As System.Text.StringBuilder = New System.Text.StringBuilder(200)
        Dim reply As String = ""
getnames:
        ' Each successful call fills str with one name. Two successes and then a failure give "A"
        ' & vbCrLf & "B" & vbCrLf. If the first call fails, the message box is empty.
        ret = Control_Get_TestOrderNames(0, str)
        If ret = 0 Then
            reply = reply & str.ToString & vbCrLf
            ' Jumps back for the next name, so the loop ends only when the call stops returning 0.
            GoTo getnames
        End If


        MessageBox.Show(reply)

    End Sub
    Private Sub Duplicate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Duplicate.Click
        Dim res As Short
        Dim orderName As String

        orderName = InputBox("Name of New Test Order ?")
        ' A cancelled InputBox passes an empty name. Any non-zero result shows the error message,
        ' and 0 shows "Okay".
        res = Control_Dublicate_TestOrder(0, orderName)
        If res <> 0 Then
            MessageBox.Show("Error on dublicating test order")
        Else
            MessageBox.Show("Okay")
        End If
    End Sub

End Class
