' Runs third-party plug-in assemblies at named points in the UI. It also holds small combo box
' helpers, a routine that seeds a default fee row and a check image viewer. GetExtensionsToLoad
' reads CustomExtensions.xml under CommonDataPath and picks the enabled entries whose connector
' and position match the current event. ExecuteCustomExtension loads each chosen assembly and
' takes its types whose names start with "tc_", using GetExtensionClasses and GetExtensionMethods.
' It checks the plug-in's self-reported attributes with CheckExtensionAttributes, hands over the
' caller's objects, form and controls through SetArgs, and runs the first "tc_" method. The
' returned FinalizeResults becomes True to let the caller continue or False to cancel.
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports TCINIAccess.INIFile
Imports System.Management.ManagementObjectSearcher
Imports Microsoft.VisualBasic
Imports System.Xml.Linq
Imports System.Xml
Imports System.Security.Cryptography
Imports System.IO
Imports AuthorizeNET.APICore
Imports System.Math
Imports System.Deployment.Application
Imports System.Reflection
Imports ZaldaLia
Imports TCLocationBase
Imports Symbol.RFID3
Imports DevComponents.DotNetBar
Imports TCProductBase
Imports TCExtensionClasses
Imports TCBarcodePrint
Imports TCExtensionClasses.Classes
Imports System.ServiceProcess
Imports TCPrint
Imports MelvaLorInvoiceAPI
Imports ZaldaLia.Web
Imports MelvaLor.WebReference

Partial Module mdlMain

    ''' <summary>
    ''' Shared data helper; CreateDummyData passes it to the Fee object it builds.
    ''' </summary>
    Public DataObject As PeldaLin.PeldaLinHelper

    Public ContactPhone, ContactURL As String

    ''' <summary>
    ''' Returns True when the caller should go on and False only when the extension's result asks
    ''' for Cancel or InfoAndCancel. Every error is logged and yields True, so a broken extension
    ''' never blocks the host action.
    ''' </summary>
    Public Function ExecuteCustomExtension(ByVal Sender As Object, ByVal e As System.EventArgs, ByVal h As EventHandler, ByVal Form As Form, ByVal Objects() As Object, ByVal PreOrPost As ConnectorPositions, Optional ByVal CustomConnector As String = "") As Boolean
        Dim i As Int32
        Dim Extensions() As Extension
        Dim eAtt As ExtensionAttributes
        Dim aPath As String
        Try
            i = 0
            Extensions = GetExtensionsToLoad(Sender, h, PreOrPost, CustomConnector)
            ' Nothing means the configuration file is absent or its Count could not be read, and
            ' that counts as "nothing to do". An empty array gives a loop with no passes and also
            ' ends in True.
            If IsNothing(Extensions) Then Return True
            For i = 0 To Extensions.Length - 1
                Try
#Region " Create new instance of custom extension to get data from "
                    ' Entries with no path are passed over. Every branch of the result handling
                    ' below returns, so only the first extension with a path is actually run.
                    aPath = Extensions(i).Path
                    Dim eReturn As New FinalizeResults
                    If Not IsNothing(aPath) Then
                        Dim aBase As Assembly = Assembly.LoadFile(aPath)
                        Dim eClasses() As Object = GetExtensionClasses(aBase)
                        ' The throw is caught by the per-extension Catch, which logs it and
                        ' returns True.
                        If eClasses.Length = 0 Then
                            Throw New ApplicationException("Extension has no classes to execute")
                        End If
                        Dim eObj As Object
                        eObj = Activator.CreateInstance(aBase.GetType(eClasses(0)))
                        Dim info As MethodInfo = aBase.GetType(eClasses(0)).GetMethod("GetAttributes")
                        ' GetAttributes is invoked on an instance of the first "tc_" type, and
                        ' that same instance later receives SetArgs and the action method.
                        eAtt = info.Invoke(eObj, Nothing)
                        For ii As Int32 = 0 To eClasses.Length - 1
                            Dim eType As Type = aBase.GetType(eClasses(i))
                            Dim eMethods() As String
                            eMethods = GetExtensionMethods(eType)
                            ' If any required attribute is blank or "<Not Specified>", the
                            ' extension does not run, the user is told, and the host continues.
                            If CheckExtensionAttributes(eAtt) Then
                                Dim cInfo() As Object
                                If Not IsNothing(Form) Then
                                    cInfo = GetControls(Form)
                                Else
                                    cInfo = Nothing
                                End If
#Region " Add all passed objects "
                                ' The argument list is the caller's Objects in order, then the
                                ' Form, then its controls (or Nothing when there is no form). For
                                ' example, two objects give four slots: obj0, obj1, Form,
                                ' controls. A Nothing Objects array throws here and ends in the
                                ' logged True path.
                                Dim args(-1) As Object
                                For iii As Int32 = 0 To Objects.Length - 1
                                    ReDim Preserve args(args.GetUpperBound(0) + 1)
                                    args(args.GetUpperBound(0)) = Objects(iii)
                                Next
#End Region
#Region " Add current Form "
                                ReDim Preserve args(args.GetUpperBound(0) + 1)
                                args(args.GetUpperBound(0)) = Form
#End Region
#Region " Add current Form's controls "
                                ReDim Preserve args(args.GetUpperBound(0) + 1)
                                args(args.GetUpperBound(0)) = cInfo
#End Region
                                ' Wrapping args in a one-element array makes Invoke pass the whole
                                ' list as SetArgs' single parameter instead of spreading it across
                                ' several parameters.
                                Dim arg() As Object = {args}
                                info = eType.GetMethod("SetArgs")
                                info.Invoke(eObj, arg)
                                ' Runs the first name GetExtensionMethods returned; its order
                                ' follows Type.GetMethods.
                                info = eType.GetMethod(eMethods(0))
                                eReturn = info.Invoke(eObj, Nothing)
                                ' On success, the Info variants show the message only when it is
                                ' non-empty, using an Information icon. The Skip variants return
                                ' True and the Cancel variants return False.
                                If eReturn.Status = StatusCodes.Success Then
                                    If eReturn.SuccessAction = ActionCodes.Skip Then
                                        Return True
                                    ElseIf eReturn.SuccessAction = ActionCodes.InfoAndSkip Then
                                        If eReturn.Message <> "" Then
                                            MessageBox.Show(eReturn.Message, "Custom Extension", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        End If
                                        Return True
                                    ElseIf eReturn.SuccessAction = ActionCodes.Cancel Then
                                        Return False
                                    ElseIf eReturn.SuccessAction = ActionCodes.InfoAndCancel Then
                                        If eReturn.Message <> "" Then
                                            MessageBox.Show(eReturn.Message, "Custom Extension", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        End If
                                        Return False
                                    Else
                                        Throw New ApplicationException("Invalid Success Action Specified In Custom Extention: " & eAtt.Name)
                                    End If
                                Else
                                    ' Failures are logged before the action is applied, and only
                                    ' when the extension asks for it.
                                    If eReturn.LogFailures Then LogError(Nothing, eReturn.Exception, eReturn.Message, eAtt.Name, True, True, False)
                                    ' Failure actions mirror the success ones, but InfoAndSkip
                                    ' shows a Warning icon and InfoAndCancel a Stop icon.
                                    If eReturn.FailureAction = ActionCodes.Skip Then
                                        Return True
                                    ElseIf eReturn.FailureAction = ActionCodes.InfoAndSkip Then
                                        If eReturn.Message <> "" Then
                                            MessageBox.Show(eReturn.Message, "Custom Extension", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        End If
                                        Return True
                                    ElseIf eReturn.FailureAction = ActionCodes.Cancel Then
                                        Return False
                                    ElseIf eReturn.FailureAction = ActionCodes.InfoAndCancel Then
                                        If eReturn.Message <> "" Then
                                            MessageBox.Show(eReturn.Message, "Custom Extension", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                        End If
                                        Return False
                                    Else
                                        Throw New ApplicationException("Invalid Failure Action Specified In Custom Extention: " & eAtt.Name)
                                    End If
                                End If
                            Else
                                MessageBox.Show("Attribute Check Failed", "Custom Extension", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                Return True
                            End If
                        Next
                    End If
#End Region
                Catch ex As Exception
                    LogError(ex)
                    Return True
                End Try
            Next
            Return True
        Catch ex As Exception
            LogError(ex)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Expects a CustomExtensions element whose Count attribute gives N. It then reads elements
    ''' named Extension1 to ExtensionN in document order, each with QualifiedName and Enabled
    ''' attributes and a following Attributes element holding Connector and ConnectorPosition. It
    ''' returns Nothing when the file is missing or unreadable, otherwise a possibly empty array of
    ''' matches.
    ''' </summary>
    Public Function GetExtensionsToLoad(ByVal sender As Object, ByVal h As EventHandler, ByVal PreOrPost As ConnectorPositions, ByVal CustomConnector As String) As Extension()
        Try
            Dim RetVal(-1) As Extension
            Dim settings As XmlReaderSettings = New XmlReaderSettings()
            Dim Path As String
            settings.CloseInput = True
            settings.IgnoreComments = True
            settings.IgnoreWhitespace = True
            Path = System.IO.Path.Combine(CommonDataPath, "CustomExtensions")
            Path = System.IO.Path.Combine(Path, "CustomExtensions.xml")
            If File.Exists(Path) = False Then Return Nothing
            Using reader As XmlReader = XmlReader.Create(Path, settings)
            Dim kk As Int32 = 0
            Dim ii As Int32 = 0
            Try
                If reader.ReadToDescendant("CustomExtensions") Then
                    ' A missing or non-numeric Count leaves ii at 0, so the file yields an empty
                    ' array.
                    If reader.MoveToAttribute("Count") Then
                        If IsNumeric(reader.Value) Then
                            ii = reader.Value
                        End If
                    End If
                End If
            Catch
                Return Nothing
            End Try
            For kk = 1 To ii
                Dim connector As String = ""
                Dim connectorP As String = ""
                Dim Name As String = ""
                Dim enabled As Boolean = False
                Dim CurrentConnector As String
                ' For a Custom handler, the caller supplies the connector name directly. Otherwise
                ' it is the sender's late-bound name plus the handler's name, so a sender named
                ' btnSave with a handler named Click gives "btnSave.Click".
                If h = EventHandler.Custom Then
                    CurrentConnector = CustomConnector
                Else
                    CurrentConnector = sender.name & "." & h.ToString
                End If
                If reader.ReadToFollowing("Extension" & kk) Then
                    If reader.MoveToAttribute("QualifiedName") Then
                        Name = reader.Value
                    End If
                    If reader.MoveToAttribute("Enabled") Then
                        ' Implicit string-to-Boolean conversion: "True" or "False" work. Any other
                        ' text throws, which the outer Catch logs before returning Nothing.
                        enabled = reader.Value
                    End If
                End If
                ' Disabled or unnamed entries do not read their Attributes element; the next
                ' ReadToFollowing for the following ExtensionN moves past it.
                If Name <> "" And enabled = True Then
                    If reader.ReadToFollowing("Attributes") Then
                        If reader.MoveToAttribute("Connector") Then
                            connector = reader.Value
                        End If
                        If reader.MoveToAttribute("ConnectorPosition") Then
                            connectorP = reader.Value
                        End If
                    End If
                    Dim ss As String = ""
                    Dim cClass As String = ""
                    ' The connector comparison ignores case, but the position must match the enum
                    ' member's name exactly.
                    If connector.ToLower = CurrentConnector.ToLower And connectorP = PreOrPost.ToString Then
                        Dim ex As New Extension
                        ss = System.IO.Path.Combine(CommonDataPath, "CustomExtensions")
                        ' The file name is the text of QualifiedName up to and including its first
                        ' dot, followed by "tcextension". For example, "Acme.Tools" gives
                        ' "Acme.tcextension". A name with no dot gives just "tcextension".
                        ex.Path = System.IO.Path.Combine(ss, Name.Substring(0, Name.IndexOf(".") + 1) & "tcextension")
                        ex.Class = cClass
                        ReDim Preserve RetVal(RetVal.GetUpperBound(0) + 1)
                        RetVal(RetVal.GetUpperBound(0)) = ex
                    End If
                End If
            Next
            reader.Close()
            Return RetVal
            End Using
        Catch ex As Exception
            LogError(ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Requires eight string fields (Company, Connector, ContactEmail, ContactPhone, ContactURL,
    ''' Description, ID, Name) to be non-blank and not the placeholder "&lt;Not Specified&gt;";
    ''' Version is not checked. A Nothing field throws on Trim, and that is logged and returns
    ''' False.
    ''' </summary>
    Public Function CheckExtensionAttributes(ByVal ExtAttributes As ExtensionAttributes) As Boolean
        Try
            If IsNothing(ExtAttributes) Then Return False
            If ExtAttributes.Company.Trim = "" Or ExtAttributes.Company.Trim = "<Not Specified>" Then Return False
            If ExtAttributes.Connector.Trim = "" Or ExtAttributes.Connector.Trim = "<Not Specified>" Then Return False
            If ExtAttributes.ContactEmail.Trim = "" Or ExtAttributes.ContactEmail.Trim = "<Not Specified>" Then Return False
            If ExtAttributes.ContactPhone.Trim = "" Or ExtAttributes.ContactPhone.Trim = "<Not Specified>" Then Return False
            If ExtAttributes.ContactURL.Trim = "" Or ExtAttributes.ContactURL.Trim = "<Not Specified>" Then Return False
            If ExtAttributes.Description.Trim = "" Or ExtAttributes.Description.Trim = "<Not Specified>" Then Return False
            If ExtAttributes.ID.Trim = "" Or ExtAttributes.ID.Trim = "<Not Specified>" Then Return False
            If ExtAttributes.Name.Trim = "" Or ExtAttributes.Name.Trim = "<Not Specified>" Then Return False
            Return True

        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Instantiates the first "tc_" type in the file and asks it for its attributes. When the
    ''' extension leaves Version unset, it is filled from the file's AssemblyFileVersion.
    ''' </summary>
    Public Function GetExtensionAttributes(ByVal ExtensionPath As String) As ExtensionAttributes
        Try
            If IsNothing(ExtensionPath) Then Return Nothing
            Dim Assembly As Assembly = Assembly.LoadFile(ExtensionPath)
            Dim eClasses() As Object
            eClasses = GetExtensionClasses(Assembly)
            If eClasses.Length < 1 Then Return Nothing
            Dim eType As Type = Assembly.GetType(GetExtensionClasses(Assembly)(0))
            Dim sMethods() As String
            sMethods = GetExtensionMethods(eType)
            Dim ExtObject As Object
            ExtObject = Activator.CreateInstance(eType)
            Dim info As System.Reflection.MethodInfo = eType.GetMethod("GetAttributes")
            Dim RetVal As ExtensionAttributes = info.Invoke(ExtObject, Nothing)
            If IsNothing(RetVal.Version) Then RetVal.Version = GetExtensionVersion(ExtensionPath)
            Return RetVal
        Catch ex As Exception
            LogError(ex)
        End Try
        Return Nothing
    End Function

    Public Function GetExtensionVersion(ByVal ExtensionPath As String) As Version
        Try
            Dim assembly As Assembly = assembly.LoadFile(ExtensionPath)
            Dim myAssemblyFileInfo As AssemblyFileVersionAttribute = _
                    CType(Attribute.GetCustomAttribute(assembly, _
                    GetType(AssemblyFileVersionAttribute)), _
                    AssemblyFileVersionAttribute)
            Return New Version(myAssemblyFileInfo.Version)
        Catch ex As Exception
            LogError(ex)
        End Try
        Return Nothing
    End Function

    Public Function GetExtensionClasses(ByVal ExtAssembly As Assembly) As Object()
        Try
            Dim eClasses(-1) As String
            For Each mm As MemberInfo In ExtAssembly.GetTypes
                If mm.Name.StartsWith("tc_") Then
                    ReDim Preserve eClasses(eClasses.GetUpperBound(0) + 1)
                    eClasses(eClasses.GetUpperBound(0)) = mm.Module.Assembly.FullName.Substring(0, mm.Module.Assembly.FullName.IndexOf(",")) & "." & mm.Name
                End If
            Next
            Return eClasses
        Catch ex As Exception
            LogError(ex)
        End Try
        Return Nothing
    End Function

    Public Function GetExtensionMethods(ByVal ExtObject As Type) As String()
        Try
            Dim eMethods(-1) As String
            ' Type.GetMethods lists public methods, inherited ones included, so a public "tc_"
            ' method on a base class also qualifies.
            For Each mm As MethodInfo In ExtObject.GetMethods
                If mm.Name.StartsWith("tc_") Then
                    ReDim Preserve eMethods(eMethods.GetUpperBound(0) + 1)
                    eMethods(eMethods.GetUpperBound(0)) = mm.Name
                End If
            Next
            Return eMethods
        Catch ex As Exception
            LogError(ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Selects the first item whose text equals str under a case-sensitive String.Compare. With no
    ''' match, the current selection is left unchanged.
    ''' </summary>
    Public Sub SetComboBox(ByVal cbo As ComboBox, ByVal str As String)
        Dim s As String
        Try
            For i As Int32 = 0 To cbo.Items.Count - 1
                s = cbo.Items(i).ToString
                If String.Compare(s, str) = 0 Then
                    cbo.SelectedIndex = i
                    Exit For
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Sub RemoveFromComboBox(ByVal cbo As ComboBox, ByVal str As String)
        Dim s As String
        Try
            ' Scans from the end and removes only the last matching item; earlier duplicates stay.
            For i As Int32 = cbo.Items.Count - 1 To 0 Step -1
                s = cbo.Items(i).ToString
                If String.Compare(s, str) = 0 Then
                    cbo.Items.RemoveAt(i)
                    Exit For
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Seeds one fee row when Find, called on an object whose TableName is "Default", returns an
    ''' empty array. The row covers amounts 0 to 100000, charges "1%", is unrestricted and is not
    ''' rounded.
    ''' </summary>
    Public Sub CreateDummyData()
        Try
            Dim f As New ZaldaLia.Fee(DataObject)
            f.TableName = "Default"
            With f
                Dim ff() As ZaldaLia.Fee = .Find("StartAmount", ZaldaLia.Fee.Direction.Ascending)
                If ff.Length = 0 Then
                    .StartAmount = 0
                    .EndAmount = 100000
                    .FeeAmount = "1%"
                    .TableName = "Default"
                    .Restricted = False
                    .Round = ZaldaLia.Fee.eRound.None
                    .AddNew()
                End If
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When the DoNotDisplayCheckImage option is set, returns Yes without showing anything.
    ''' Otherwise shows a modal viewer that is disposed when the Using block ends.
    ''' </summary>
    Public Function DisplayCheckImage(ByVal owner As Form, ByVal ImageS1 As Image, ByVal ImageS2 As Image) As MsgBoxResult
        Try
            If SystemOptions.DoNotDisplayCheckImage Then Return MsgBoxResult.Yes
            Using f As New frmCheckViewer
                ' Each side with no image shows its label instead of a picture.
                If Not IsNothing(ImageS1) Then
                    f.lbl1.Visible = False
                    f.picCheckS1.Image = ImageS1
                Else
                    f.lbl1.Visible = True
                End If
                If Not IsNothing(ImageS2) Then
                    f.lbl2.Visible = False
                    f.picCheckS2.Image = ImageS2
                Else
                    f.lbl2.Visible = True
                End If
                f.ShowDialog(owner)
                Dim result As MsgBoxResult = MsgBoxResult.Yes
                If result = MsgBoxResult.Yes Then
                    Return MsgBoxResult.Yes
                ElseIf result = MsgBoxResult.No Then
                    Return MsgBoxResult.No
                Else
                    Return MsgBoxResult.Cancel
                End If
            End Using
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

End Module
