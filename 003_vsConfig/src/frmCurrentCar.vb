' Shows the car setups saved on disk as a tree and lets the user pick one. LoadTreeData runs on
' form load and adds one child under a "My Setups" root for each of ten possible slot files it
' finds. Each child's Tag holds the slot index. Clicking a node or pressing Enter copies its Tag
' into CarIndex and enables OK only for a real car. OK then hands CarIndex back through
' ReturnIndex.
Option Strict Off
Option Explicit On
Friend Class frmCurrentCar
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Zero-based slot of the chosen car; -1 means nothing usable is selected.
	''' </summary>
	Dim CarIndex As Short
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		Me.Close()
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		' Only OK writes ReturnIndex; Cancel closes without changing it.
		ReturnIndex = CarIndex
        Me.Close()
		
	End Sub
	
	Public Sub LoadTreeData()
		
		Dim Buff As String
		Dim SetupReg As modLogger.SetupRecord
		Dim FileNum As Short
		
		On Error GoTo LoadTreeData_Error

        Dim node As TreeNode
		Dim I As Short
		
        SetupReg.Initialize()
		
		Call tvwChannels.Nodes.Clear()
		
		CarIndex = - 1
		
        node = tvwChannels.Nodes.Add("")
        node.Text = "My Setups"
		node.Expand()
		node.ImageIndex = 0
		node.SelectedImageIndex = 0
        ' The root's Tag of -1 keeps OK disabled when the root is selected.
        node.Tag = -1

		For I = 0 To 9
			
            ' For I = 2 this builds SetupDirectory & "\@LCU3.Cal", so slot files are numbered 1 to
            ' 10.
            Buff = SetupDirectory & "\@LCU" & I + 1 & ".Cal"

            If FileExists(Buff) Then

                FileNum = FreeFile()
                FileOpen(FileNum, Buff, OpenMode.Binary)
                ' Fills the whole SetupRecord from the start of the binary file.
                FileGet(FileNum, SetupReg)
                FileClose(FileNum)

                node = tvwChannels.Nodes.Item(0).Nodes.Add("Child 1")

                node.Text = "Car " & Format(I + 1, "00") & " - " & RTrim(SetupReg.CarName) & " - " & RTrim(SetupReg.Driver)
                node.Expand()
                node.ImageIndex = 1
                node.SelectedImageIndex = 1
                ' The Tag is zero-based while the label is one-based: I = 2 shows "Car 03".
                node.Tag = I

            End If
			
		Next I
		
		tvwChannels.ExpandAll()
		
		Exit Sub
		
LoadTreeData_Error: 
		' FileNum stays 0 until a file is opened, so this closes a file only if the error came
		' after FileOpen.
		If FileNum <> 0 Then FileClose(FileNum)
		MsgBox("Unable to load car setups: " & Err.Description, MsgBoxStyle.Exclamation)
		
	End Sub
	
	Private Sub frmCurrentCar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Call LoadTreeData()
		
	End Sub
	
    Private Sub tvwChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tvwChannels.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Enter

                ' Enter reads the selected node itself, so keyboard navigation without a mouse
                ' click still sets CarIndex.
                If Not tvwChannels.SelectedNode Is Nothing Then CarIndex = tvwChannels.SelectedNode.Tag
                cmdOK.Enabled = (CarIndex <> -1)
                cmdOK.PerformClick()

            Case System.Windows.Forms.Keys.Delete

        End Select

    End Sub

    Private Sub tvwChannels_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwChannels.NodeMouseClick

        CarIndex = e.Node.Tag

        If CarIndex <> -1 Then
            cmdOK.Enabled = True
        Else
            cmdOK.Enabled = False
        End If

    End Sub

    Private Sub tvwChannels_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwChannels.NodeMouseDoubleClick

        ' Relies on CarIndex having already been set by the NodeMouseClick that comes before the
        ' double-click.
        If CarIndex <> -1 Then
            cmdOK.PerformClick()
        End If

    End Sub
End Class
