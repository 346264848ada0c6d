/*
 * Declares the .NET view of a COM type library for a macro hierarchy: dispatch interfaces for
 * property objects of macros, modules, projects and the root, a creatable class with hidden Delete
 * and Index calls, and the plumbing for two event interfaces. For each event interface, a provider
 * wraps a COM object cast to IConnectionPointContainer. Its Init looks up one connection point by
 * interface id and starts an empty list of sink helpers. Each sink helper carries an integer
 * cookie. The enums give names to the dispatch ids that the property interfaces use, so the two
 * must stay in step.
 */
namespace VsMacroHierarchyLib
{
    using System.Runtime.InteropServices;
    using System;
    using System.Collections;
    
    
    /// <summary>
    /// A COM-visible sink with no class interface, so COM sees only _dispEnvironmentEvents; FHidden
    /// keeps it out of type library browsers.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public sealed class _dispEnvironmentEvents_SinkHelper : _dispEnvironmentEvents
    {
        
        /// <summary>
        /// Public so the provider can set and read it from outside; the constructor starts it at
        /// zero.
        /// </summary>
        public int m_dwCookie;
        
        internal _dispEnvironmentEvents_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }
    
    internal sealed partial class _dispEnvironmentEvents_EventProvider : _dispEnvironmentEvents_Event, System.IDisposable
    {
        
        /// <summary>
        /// Set once by the constructor; Init reads it, so the cast there must have succeeded before
        /// Init runs.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Stays null until Init runs, so code that adds or removes sinks must call Init first.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// The one connection point for the event interface whose id Init passes; like the list, it
        /// is null before Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Builds the interface id from a 16-byte array, since the Guid constructor rejects any
        /// other length, and asks the container for the matching connection point. A failing lookup
        /// surfaces as an exception and leaves both fields unset. On success it stores the point
        /// and creates a fresh sink list, discarding any earlier list if Init runs twice.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
            System.Guid g = new System.Guid(new byte[] {
                        116,
                        92,
                        251,
                        144,
                        62,
                        24,
                        176,
                        76,
                        173,
                        117,
                        211,
                        201,
                        166,
                        72,
                        14,
                        228});
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out tmp);
            m_ConnectionPoint = tmp;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Only casts and stores the container; an object that does not implement
        /// IConnectionPointContainer throws InvalidCastException here rather than later.
        /// </summary>
        public _dispEnvironmentEvents_EventProvider(object ConnectionPointContainer)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(ConnectionPointContainer));
        }
        
        /// <summary>
        /// Runs Finalize explicitly, then tells the GC to skip finalization so the same cleanup
        /// does not run a second time.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Same shape as the environment-events sink, but exposes _dispVSHostExtender to COM.
    /// </summary>
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public sealed class _dispVSHostExtender_SinkHelper : _dispVSHostExtender
    {
        
        public int m_dwCookie;
        
        internal _dispVSHostExtender_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }
    
    internal sealed partial class _dispVSHostExtender_EventProvider : _dispVSHostExtender_Event, System.IDisposable
    {
        
        /// <summary>
        /// Cast in the constructor; Init depends on it.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Null until Init; holds the sink helpers for this provider.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Same steps as the environment-events Init, but with a different interface id, so each
        /// provider attaches to its own connection point.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
            System.Guid g = new System.Guid(new byte[] {
                        171,
                        246,
                        6,
                        90,
                        76,
                        219,
                        232,
                        64,
                        136,
                        238,
                        205,
                        189,
                        131,
                        140,
                        180,
                        158});
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out tmp);
            m_ConnectionPoint = tmp;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public _dispVSHostExtender_EventProvider(object ConnectionPointContainer)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(ConnectionPointContainer));
        }
        
        /// <summary>
        /// Calls Finalize directly, then suppresses the finalizer to avoid a second run.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// The Guid is the COM interface id. FDispatchable means calls go through IDispatch using the
    /// DispId values below, not vtable order.
    /// </summary>
    [ComImport()]
    [Guid("6546EC9F-5D09-411B-B7D7-4CC8FA99902F")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    public interface IMacroProps
    {
        
        /// <summary>
        /// Strings cross the boundary as BSTRs in both directions. InternalCall leaves the accessor
        /// bodies to the runtime, which forwards them to the COM object.
        /// </summary>
        [DispId(1)]
        string Name
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [param: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(2)]
        string Description
        {
            // FHidden on both accessors hides Description in the type library while keeping it
            // callable through dispatch id 2.
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
    }
    
    [ComImport()]
    [Guid("AA91CA5D-16D5-4752-9265-56DC336C2202")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    public interface IModuleProps
    {
        
        [DispId(1)]
        string Name
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [param: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
    }
    
    /// <summary>
    /// Dispatch ids 1 to 4 here match the _PROJECTDISPIDS values one for one.
    /// </summary>
    [ComImport()]
    [Guid("A1EBA86E-3CB0-4065-B60F-B91574671366")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    public interface IProjectProps
    {
        
        [DispId(1)]
        string Name
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [param: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Uses dispatch id 2, the value that _PROJECTDISPIDS names PROJECTDISPID_File.
        /// </summary>
        [DispId(2)]
        string Path
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [param: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(3)]
        string Security
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [param: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(4)]
        string StorageFormat
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [param: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
    }
    
    [ComImport()]
    [Guid("8744CDB0-DCFE-4039-BDDA-B01EFBF57FD5")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    public interface IRootProps
    {
        
        /// <summary>
        /// Dispatch id 1 matches ROOTDISPID_DefaultSecurity, and both accessors are hidden from
        /// browsers.
        /// </summary>
        [DispId(1)]
        string DefaultSecurity
        {
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: MarshalAs(UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
    }
    
    /// <summary>
    /// A creatable coclass whose Guid is its class id. ComSourceInterfaces names
    /// _dispVSHostExtender as its event source, with the list ended by a double null. Implementing
    /// _dispVSHostExtender_Event lets .NET event handlers attach to it.
    /// </summary>
    [ComImport()]
    [Guid("756DE0FF-D35E-405B-BE4F-D54948B51FEF")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("VsMacroHierarchyLib._dispVSHostExtender\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VSHostExtenderClass : _VSHostExtender, VSHostExtender, _dispVSHostExtender_Event
    {
        /// <summary>
        /// Extern with InternalCall, so there is no managed body and the runtime forwards the call
        /// to the COM object; hidden in the type library.
        /// </summary>
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Delete();
        
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Index();
    }
    
    /// <summary>
    /// Named dispatch ids for the project property object; renumbering them would break the DispId
    /// mapping in IProjectProps.
    /// </summary>
    public enum _PROJECTDISPIDS
    {
        
        PROJECTDISPID_Name = 1,
        
        PROJECTDISPID_File = 2,
        
        PROJECTDISPID_Security = 3,
        
        PROJECTDISPID_StorageFormat = 4,
    }
    
    public enum _ROOTDISPIDS
    {
        
        ROOTDISPID_DefaultSecurity = 1,
    }
    
    /// <summary>
    /// FOleAutomation limits parameters to automation-compatible types, and FDispatchable allows
    /// late-bound calls through IDispatch.
    /// </summary>
    [ComImport()]
    [Guid("98210DDC-6377-4A5F-A1AD-EA725B3EB42E")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FOleAutomation)]
    public interface _VSHostExtender
    {
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Delete();
        
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Index();
    }
}
