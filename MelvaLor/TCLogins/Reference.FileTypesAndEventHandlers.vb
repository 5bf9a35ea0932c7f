Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace TCLogins

    ''' <summary>
    ''' The generated types that Reference.vb and TCLoginHelper.vb name and did not hold: the kind
    ''' of file a DownloadFileInfo describes, and the completed-event handlers. The other enums of
    ''' the Location class (CheckGuardModes, BusinessTypes, MelvaLorVersions, SortDirections,
    ''' eDataBaseType) are CheckGuardAPI.CheckGuard1's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/MelvaLorLogin")>  _
    Public Enum FileTypes
        ''' <summary>
        ''' XmlSerializer writes and reads these members by their names within the service
        ''' namespace. Renaming one changes the text sent to or expected from the service.
        ''' Reordering only changes the underlying values, Program being 0 and Document 1.
        ''' </summary>
        Program
        Document
    End Enum

    ''' <summary>
    ''' Each delegate below is the signature of one completed event and takes the event-args type
    ''' named for the same operation. The sender is whatever raised the event, and e carries that
    ''' operation's outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub GetBuyNowLocationCompletedEventHandler(ByVal sender As Object, ByVal e As GetBuyNowLocationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub UpdateOnlineStatusCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateOnlineStatusCompletedEventArgs)

    ''' <summary>
    ''' UploadLocation's handler gets the plain AsyncCompletedEventArgs. It has Error, Cancelled and
    ''' UserState but no Result, so success or failure is all a handler can learn from it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub UploadLocationCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub NewUploadLocationCompletedEventHandler(ByVal sender As Object, ByVal e As NewUploadLocationCompletedEventArgs)

    ''' <summary>
    ''' The numbered names (NewUploadLocation2, GetNotices2 and 3, CheckLatestVersion2 and 3,
    ''' GetUpdatePath2) are separate operations. Each has its own delegate and its own args type, so
    ''' a handler must name the one whose completion it waits for.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub NewUploadLocation2CompletedEventHandler(ByVal sender As Object, ByVal e As NewUploadLocation2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub EmailRegistrationDataCompletedEventHandler(ByVal sender As Object, ByVal e As EmailRegistrationDataCompletedEventArgs)

    ''' <summary>
    ''' GetNotices, GetNotices2 and GetNotices3 each get their own completed-args type. Code that
    ''' moves from one to another must change both the event it subscribes to and its handler's
    ''' parameter type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub GetNoticesCompletedEventHandler(ByVal sender As Object, ByVal e As GetNoticesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub GetNotices2CompletedEventHandler(ByVal sender As Object, ByVal e As GetNotices2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub GetNotices3CompletedEventHandler(ByVal sender As Object, ByVal e As GetNotices3CompletedEventArgs)

    ''' <summary>
    ''' Like the GetNotices trio, each CheckLatestVersion variant has its own handler type, matched
    ''' one-to-one with its args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub CheckLatestVersionCompletedEventHandler(ByVal sender As Object, ByVal e As CheckLatestVersionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub CheckLatestVersion2CompletedEventHandler(ByVal sender As Object, ByVal e As CheckLatestVersion2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub CheckLatestVersion3CompletedEventHandler(ByVal sender As Object, ByVal e As CheckLatestVersion3CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub GetUpdatePathCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdatePathCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub GetUpdatePath2CompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdatePath2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub GetUpdateDetailLocationCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateDetailLocationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub GetAvailableFilesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAvailableFilesCompletedEventArgs)

    ''' <summary>
    ''' ConfirmFileComplete, like UploadLocation, completes without a result value. A handler that
    ''' needs to know whether the confirmation went through has only e.Error and e.Cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub ConfirmFileCompleteCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub GenerateRegCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateRegCodeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.233")>  _
    Public Delegate Sub GetMeetingIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetMeetingIDCompletedEventArgs)

End Namespace
