' Stand-in for AutoCAD, a CAD system that can't be had here: only what the plug-in calls (CommandMethod,
' PaletteSet), and a host that loads the plug-in DLL and runs one of its commands, as typing it would.
Imports System.Reflection

Namespace Autodesk.AutoCAD.Runtime
    <AttributeUsage(AttributeTargets.Method)>
    Public Class CommandMethodAttribute
        Inherits Attribute
        Public ReadOnly Property GlobalName As String
        Public Sub New(globalName As String)
            Me.GlobalName = globalName
        End Sub
    End Class
End Namespace

Namespace Autodesk.AutoCAD.Windows
    ''' <summary>A palette: a plain window that holds the controls added to it.</summary>
    Public Class PaletteSet
        Private ReadOnly Window As New Form

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        ''' <summary>The window's title.</summary>
        Public Property Name As String
            Get
                Return Window.Text
            End Get
            Set(value As String)
                Window.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Window.Visible
            End Get
            Set(value As Boolean)
                Window.Visible = value
            End Set
        End Property

        Public Sub Add(name As String, control As Control)
            Window.ClientSize = control.Size
            control.Dock = DockStyle.Fill
            Window.Controls.Add(control)
        End Sub
    End Class
End Namespace

Namespace Autodesk.AutoCAD
    ''' <summary>Usage: AutoCAD.exe PLUGIN.dll COMMAND</summary>
    Public Module Host
        Public Sub Main(args As String())
            ' The plug-in's own dependencies lie beside it.
            AddHandler AppDomain.CurrentDomain.AssemblyResolve,
                Function(sender, e)
                    Dim path = IO.Path.Combine(IO.Path.GetDirectoryName(IO.Path.GetFullPath(args(0))), New AssemblyName(e.Name).Name & ".dll")
                    Return If(IO.File.Exists(path), Assembly.LoadFrom(path), Nothing)
                End Function
            For Each t In Assembly.LoadFrom(args(0)).GetExportedTypes()
                For Each m In t.GetMethods()
                    Dim command = CType(Attribute.GetCustomAttribute(m, GetType(Runtime.CommandMethodAttribute)), Runtime.CommandMethodAttribute)
                    If command IsNot Nothing AndAlso command.GlobalName.Equals(args(1), StringComparison.OrdinalIgnoreCase) Then
                        m.Invoke(If(m.IsStatic, Nothing, Activator.CreateInstance(t)), Nothing)
                        Application.Run(Application.OpenForms(0))
                        Return
                    End If
                Next
            Next
        End Sub
    End Module
End Namespace
