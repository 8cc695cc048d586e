' Shows a fixed license agreement in a text box and records whether the user accepted it. On load,
' the form builds the whole agreement text by string concatenation and assigns it in one step; if
' Installation.License is already True, it disables the accept and cancel buttons and the prompt
' label. The OK and Cancel handlers store True or False in ReturnValue and then close the form, so
' a caller should read ReturnValue after the form has closed. Pressing Escape also closes the
' form, but leaves ReturnValue unchanged.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Dialog whose result is reported through ReturnValue rather than through a value returned by a
''' method, so the order is: show the form, let it close, then read ReturnValue.
''' </summary>
Friend Class frmLicense
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Records the refusal before closing; Close ends the form in both button handlers, so
		' ReturnValue is the only thing that tells Cancel apart from OK.
		ReturnValue = False
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' Records acceptance. Load disables this button when Installation.License is True, so in
		' that case the user cannot reach this handler by clicking.
		ReturnValue = True
		Me.Close()
	End Sub
	
	Private Sub frmLicense_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		' Keys values for the keys tested below are small, so they fit in a Short without loss.
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' VB Select Case never falls through, so the Up, Down, Left, Right, Enter and Tab cases
		' match and do nothing, and only Escape reaches Me.Close. Keys that match no case are
		' ignored as well.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Enter
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Escape
				' Closes without assigning ReturnValue, so ReturnValue keeps whatever value it
				' held before, unlike the OK and Cancel paths.
				Me.Close()
		End Select
	End Sub
	
	Private Sub frmLicense_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Any runtime error in the rest of Load jumps to ErrHandler, which reports the error. The
		' form then goes on loading with whatever text had been assigned before the failure.
		On Error GoTo ErrHandler
		
		' For an installation that is already licensed, the form only displays the agreement. With
		' both buttons disabled, it can still be closed with Escape, which does not set
		' ReturnValue.
		If Installation.License = True Then
			cmdOK.Enabled = False
			cmdCancel.Enabled = False
			lblPlease.Enabled = False
		End If
		
		' The prompt text is assigned after the disable step, so it is set in both cases; for a
		' licensed installation it simply appears on a disabled label.
		lblPlease.Text = "Please take a moment to read the End User License Agreement now. It contains the terms and conditions that pertain to this software product. By choosing to continue, you indicate YOUR ACCEPTANCE of the following terms and conditions."
		
		' The text follows a fixed layout: each section heading ends with one vbCrLf, and each
		' body paragraph ends with two, leaving a blank line between sections. The final paragraph
		' has no trailing break, so the text box does not end with empty lines.
		Dim LicenseText As String = "ELVENO TECHNOLOGY INC. END-USER LICENSE AGREEMENT. IMPORTANT-READ CAREFULLY : " & vbCrLf
		LicenseText &= "This End-User License Agreement (""EULA"") is a legal agreement between you and ELVENO Technology Inc. (""ELVENO"") for software products which may include associated software components' media, printed materials and online or electronic documentation (""SOFTWARE PRODUCT""). By installing, copying, or otherwise using the SOFTWARE PRODUCT, you agree to be bound by the terms of this EULA. If you do not agree to the terms of this EULA, do not install or use the SOFTWARE PRODUCT and return it to your place of purchase for a refund. " & vbCrLf & vbCrLf
		LicenseText &= "COPYRIGHT : " & vbCrLf
		LicenseText &= "The SOFTWARE PRODUCT and the related documentation is owned by ELVENO or its suppliers and is protected by United States and international copyright laws.  You must treat this Software like any other copyrighted material, EXCEPT you may copy it to a single computer hard disk to be used, or make one (1) archive copy of the Software for the sole purpose of protecting your investment from loss. You agree to use your best efforts to ensure that the provisions of this agreement are not violated by you, your employees, agents, representatives or subcontractors or others in your service.  Title to the original and all copies of the Software remains in ELVENO. " & vbCrLf & vbCrLf
		LicenseText &= "GRANT OF LICENSE : " & vbCrLf
		LicenseText &= "ELVENO grants you a non-exclusive license to : Use the Software on a single computer terminal connected to a single computer. Make one (1) archive copy of the Software for the sole purpose of protecting your investment from loss provided you include the ELVENO copyright notice on the copy. Transfer the Software, after written notification to ELVENO together with this License to another party, but only if the other party agrees to accept the terms and conditions of this Agreement and provided you retain NO copies of the Software including any updates and/or prior versions." & vbCrLf & vbCrLf
		LicenseText &= "YOU MAY NOT : " & vbCrLf
		LicenseText &= "Use the Software on  more than one computer at a time nor on multiple computers in a network. Rent, lease, or sublease any portion of the Software. Make copies of the User's Manual or related documentation. Modify, translate, or merge the Software with any other software. Reverse engineer, reverse assemble, or decompile the Software. Remove or omit any copyright or other proprietary rights notices from the Software." & vbCrLf & vbCrLf
		LicenseText &= "INSTALLATION : " & vbCrLf
		LicenseText &= "After installation of the Power to Win software suite you have a ten (10) day period in which to evaluate the product. After the trial period the software can be converted to a fully funtional licensed product. After the trial period any deemed defective software will be replaced, but no returns for credit will be allowed. Notice of defective product must be made within five (5) working days of license activation." & vbCrLf & vbCrLf
		LicenseText &= "COLLECTION OF INFORMATION : Power to Win contains features that communicate with services on the Internet.  When these features are used, they send certain types of information from your computer to ELVENO Technology Inc. Standard information typically includes, but not limited to, information such as your IP address, operating system version, browser version, your hardware ID which indicates the device manufacturer, device name, and version and your regional and language settings. This information is generally not personally identifiable and is similar to the information your browser sends to each website you visit. Additional informatiomn about the specific products in use, license status, diagnostic information and product data may also be collected." & vbCrLf & vbCrLf
		LicenseText &= "SECURITY OF INFORMATION : ELVENO Technology Inc. is committed to protecting the security of your information. We use a variety of security technologies and procedures to help protect your information from unauthorized access, use, or disclosure. For example, we store the information you provide on computer servers with limited access that are located in controlled facilities. Any personal information provided to ELVENO Technoilogy Inc. will not be transferred to third parties without your consent." & vbCrLf & vbCrLf
		LicenseText &= "LIMITED WARRANTY : " & vbCrLf
		LicenseText &= "ELVENO warrants that the installation media and the physical documentation provided are free of defects in material and workmanship, assuming normal use, for a period of ninety (90) days from the date of purchase by you as evidenced by a copy of your receipt.  In the event a defect occurs in material or workmanship within the warranty period, ELVENO will replace the media or documentation.  ELVENO's entire liability and your sole and exclusive remedy shall be the replacement of the media or documentation.  ELVENO warrants that it has good title to the Software." & vbCrLf & vbCrLf
		LicenseText &= "ELVENO TECHNOLOGY INC. MAKES NO OTHER WARRANTY OF ANY KIND, EITHER EXPRESSED OR IMPLIED, INCLUDING BUT NOT LIMITED TO IMPLIED WARRANTIES OF MERCHANTABILITY AND FITNESS FOR A PARTICULAR PURPOSE. THE SOFTWARE IS LICENSED ON AN ""AS IS"" BASIS. IN NO EVENT WILL ELVENO TECHNOLOGY INC. BE LIABLE FOR DIRECT, INDIRECT, SPECIAL, INCIDENTAL OR CONSEQUENTIAL DAMAGES OF ANY NATURE INCLUDING BUT NOT LIMITED TO ANY LOSS OF PROFIT, LOSS OF BUSINESS, INJURY TO REPUTATION, LOSS OF CUSTOMERS, LOSS OF DATA USE, INTERRUPTION OF SERVICE, LOSS OF ANTICIPATORY PROFITS, YOUR INABILITY TO USE THE PRODUCT, OR THE INABILITY OF THE PRODUCT TO OPERATE WITH OR IN CONJUNCTION WITH OTHER PRODUCTS." & vbCrLf & vbCrLf
		LicenseText &= "GOVERNING LAW : " & vbCrLf
		LicenseText &= "This License Agreement and Limited Warranty shall be construed, interpreted, and governed by the laws of California and any action hereunder shall be brought only in California." & vbCrLf & vbCrLf
		LicenseText &= "TERMINATION : " & vbCrLf
		LicenseText &= "This license agreement shall terminate upon violation of its terms by you, your employees, agents, representatives, subcontractors or others in your service." & vbCrLf & vbCrLf
		LicenseText &= "U.S. GOVERNMENT RESTRICTED RIGHTS : " & vbCrLf
		LicenseText &= "The Software and documentation are provided with restricted rights.  Use, duplication, or disclosure by the government is subject to restrictions as set forth in subdivision (c)(1)(ii) of The Rights in Technical Data and Computer Software clause at DFARS 52.227-7013 or subparagraphs (c)(1) and (2) of the  Commercial Computer Software Restricted Rights at 48 CFR 52.22-19, as applicable.  The contractor/manufacturer is ELVENO Technology Inc. 100 Sample Road, Suite 1, Springfield, CA 90000."
		
		' The text box receives the complete agreement in a single assignment, once all sections
		' have been concatenated.
		txtLicense.Text = LicenseText
		
		' Leaves before the label, so a successful load does not fall through into the error
		' message box.
		Exit Sub
		
ErrHandler: 
		' Shows the runtime error's description in an exclamation box titled "License". The error
		' is not raised again, so the form still opens.
		MsgBox(Err.Description, MsgBoxStyle.Exclamation, "License")
	End Sub
End Class
