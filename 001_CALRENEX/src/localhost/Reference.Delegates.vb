Namespace localhost

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub UpdateCheckCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCheckCompletedEventArgs)

End Namespace

Namespace spc_beldera

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub UpdateCheckCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCheckCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub UpdateCheckExtCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCheckExtCompletedEventArgs)

End Namespace
