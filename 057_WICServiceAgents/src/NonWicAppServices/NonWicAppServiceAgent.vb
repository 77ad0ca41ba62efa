Namespace NonWicAppServices

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub DeleteNonWicWomanCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteNonWicWomanCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub GetNonWicWomanInfantInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetNonWicWomanInfantInfoCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub GetNonWicWomen1CompletedEventHandler(ByVal sender As Object, ByVal e As GetNonWicWomen1CompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub GetNonWicWomen2CompletedEventHandler(ByVal sender As Object, ByVal e As GetNonWicWomen2CompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub GetNonWicWomenCompletedEventHandler(ByVal sender As Object, ByVal e As GetNonWicWomenCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub GetNotesCompletedEventHandler(ByVal sender As Object, ByVal e As GetNotesCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub SaveNonWicWomanInfantInfoCompletedEventHandler(ByVal sender As Object, ByVal e As SaveNonWicWomanInfantInfoCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Public Delegate Sub SaveNoteCompletedEventHandler(ByVal sender As Object, ByVal e As SaveNoteCompletedEventArgs)

End Namespace
