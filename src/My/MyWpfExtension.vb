Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Diagnostics.CodeAnalysis
Imports System.Resources
Imports System.Windows.Markup


Namespace My

    ''' <summary>
    '''     Module used to define the properties that are available in the My Namespace for WPF
    '''     projects.
    ''' </summary>
    <HideModuleName()>
    Module MyWpfExtension

        ''' <summary>
        ''' Each ThreadSafeObjectProvider creates its object on the first GetInstance call and keeps
        ''' one instance per thread, so the properties below hand out a separate Computer, User, Log
        ''' and MyWindows to each thread that asks.
        ''' </summary>
        Private s_Computer As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.Devices.Computer)
        Private s_User As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.ApplicationServices.User)
        Private s_Log As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.Logging.Log)
        Private s_Windows As New ThreadSafeObjectProvider(Of MyWindows)

        ''' <summary>
        '''     Returns information about the current application.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
        Friend ReadOnly Property Application() As Global.PADjpApp.Application
            Get
                ' The running WPF Application is cast to this project's Application class; CType
                ' yields Nothing when no Application exists and throws InvalidCastException if
                ' Application.Current is of another type.
                Return CType(Global.System.Windows.Application.Current, Global.PADjpApp.Application)
            End Get
        End Property

        ''' <summary>
        '''     Returns information about the host computer.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
        Friend ReadOnly Property Computer() As Global.Microsoft.VisualBasic.Devices.Computer
            Get
                Return s_Computer.GetInstance()
            End Get
        End Property

        ''' <summary>
        '''     Returns information for the current Web user.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
        Friend ReadOnly Property User() As Global.Microsoft.VisualBasic.ApplicationServices.User
            Get
                Return s_User.GetInstance()
            End Get
        End Property

        ''' <summary>
        '''     Returns the application log object.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
        Friend ReadOnly Property Log() As Global.Microsoft.VisualBasic.Logging.Log
            Get
                Return s_Log.GetInstance()
            End Get
        End Property

        ''' <summary>
        '''     Returns the collection of windows declared in this application.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
        Friend ReadOnly Property Windows() As MyWindows
            <Global.System.Diagnostics.DebuggerHidden()>
            Get
                ' Because the MyWindows object is per thread, default window instances reached
                ' through it on one thread are not shared with another thread.
                Return s_Windows.GetInstance()
            End Get
        End Property


        ''' <summary>
        '''     Provides access to windows which are declared as startup windows
        '''     or have been created in code using the syntax
        '''     "New MyWindows.[WindowName]" and, for each, keeps track of one "DefaultInstance".
        '''     You can use this class
        '''     to access the default instance of any window without having to reference it by name,
        '''     e.g. "My.Windows.Window1.Show()"
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never),
         Global.Microsoft.VisualBasic.MyGroupCollection("System.Windows.Window", "Create__Instance__", "Dispose__Instance__", "My.MyWpfExtenstionModule.Windows")>
        Friend NotInheritable Class MyWindows

            ''' <summary>
            ''' Per-thread set of window types whose constructors are running inside
            ''' Create__Instance__; it is made on first need, only its keys matter, and every value
            ''' stored is Nothing.
            ''' </summary>
            <Global.System.ThreadStatic()> Private Shared s_WindowBeingCreated As Global.System.Collections.Hashtable

            ''' <summary>
            ''' The MyGroupCollection attribute above names this method and Dispose__Instance__ as
            ''' the ones that make and drop the default instance of each Window type. A non-Nothing
            ''' instance is returned unchanged; otherwise T is marked in progress while its
            ''' parameterless constructor runs, so if that constructor asks for the default T again,
            ''' the key is found and InvalidOperationException is raised instead of endless
            ''' recursion.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerHidden()>
            Private Shared Function Create__Instance__(Of T As {New, Global.System.Windows.Window})(Instance As T) As T
                If Instance Is Nothing Then
                    If s_WindowBeingCreated IsNot Nothing Then
                        If s_WindowBeingCreated.ContainsKey(GetType(T)) Then
                            Throw New Global.System.InvalidOperationException("The window cannot be accessed via My.Windows from the Window constructor.")
                        End If
                    Else
                        s_WindowBeingCreated = New Global.System.Collections.Hashtable()
                    End If
                    ' Add comes only after the ContainsKey check, since Hashtable.Add throws on a
                    ' duplicate key.
                    s_WindowBeingCreated.Add(GetType(T), Nothing)
                    Try
                        Return New T()
                    Finally
                        ' Finally removes the mark even if the constructor throws, so a failed
                        ' construction does not block later attempts for T on this thread.
                        s_WindowBeingCreated.Remove(GetType(T))
                    End Try
                Else
                    Return Instance
                End If
            End Function

            <Global.System.Diagnostics.DebuggerHidden()>
            Private Sub Dispose__Instance__(Of T As Global.System.Windows.Window)(ByRef instance As T)
                ' Only the caller's reference is cleared through ByRef; nothing here closes the
                ' window, and the next Create__Instance__ call given that Nothing builds a new
                ' one.
                instance = Nothing
            End Sub

            <Global.System.Diagnostics.DebuggerHidden()>
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public Sub New()
                MyBase.New()
            End Sub

            ''' <summary>
            ''' Equals, GetHashCode and ToString just forward to Object, and
            ''' EditorBrowsableState.Never hides them from IntelliSense.
            ''' </summary>
            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public Overrides Function Equals(ByVal o As Object) As Boolean
                Return MyBase.Equals(o)
            End Function

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public Overrides Function GetHashCode() As Integer
                Return MyBase.GetHashCode
            End Function

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Friend Overloads Function [GetType]() As Global.System.Type
                ' This overload returns MyWindows, which is also the runtime type, since the class
                ' is NotInheritable.
                Return GetType(MyWindows)
            End Function

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
            <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public Overrides Function ToString() As String
                Return MyBase.ToString
            End Function
        End Class

    End Module

End Namespace

Partial Class Application
    Inherits Global.System.Windows.Application

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
    Friend ReadOnly Property Info() As Global.Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
        <Global.System.Diagnostics.DebuggerHidden()>
        Get
            ' A new AssemblyInfo is built on every read, describing the assembly that contains
            ' this code.
            Return New Global.Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(Global.System.Reflection.Assembly.GetExecutingAssembly())
        End Get
    End Property
End Class
