/*
 * COM interop declarations for a sound-volume ActiveX control: a coclass wrapper, its dispatch
 * interface, and connection-point plumbing that subscribes .NET handlers to the control's events.
 * The event provider holds the control's connection point container, uses Init to look up the
 * event connection point by interface identifier, and keeps a list of sink helpers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace SOUNDVOLUMELib
{
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DSoundVolumeEvents_SinkHelper :
        _DSoundVolumeEvents
    {
        public int m_dwCookie;
        internal _DSoundVolumeEvents_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }

    internal sealed partial class _DSoundVolumeEvents_EventProvider :
        _DSoundVolumeEvents_Event, IDisposable
    {
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        private System.Collections.ArrayList m_aEventSinkHelpers;

        private UCOMIConnectionPoint m_ConnectionPoint;
        private void Init()
        {
            UCOMIConnectionPoint pCP = null;

            // Identifier of the event interface whose connection point is requested from the
            // container.
            Guid guid = new Guid(new byte[] { 10, 78, 218, 26, 90, 149, 109, 73, 164, 4, 172, 200, 92, 135, 201, 228 });

            m_ConnectionPointContainer.FindConnectionPoint(ref guid, out pCP);
            m_ConnectionPoint = pCP;
            // The list and connection point exist only after Init, so Init must run before any
            // sink is registered.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        public _DSoundVolumeEvents_EventProvider(object pCPC)
        {
            // The cast throws if the object lacks the container interface; the constructor does
            // not call Init.
            this.m_ConnectionPointContainer = (UCOMIConnectionPointContainer)pCPC;
        }

        public void Dispose()
        {
            Finalize();
            GC.SuppressFinalize(this);
        }
    }

    [ComImport, Guid("1DFB7A7C-BDA6-472A-891F-5D3F47E569F7"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("SOUNDVOLUMELib._DSoundVolumeEvents\0\0")]
    public class SoundVolumeClass : _DSoundVolume, SoundVolume, _DSoundVolumeEvents_Event
    {
        /// <summary>
        /// DispId -552 is the standard COM identifier for the About box.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void AboutBox();
    }

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), Guid("0DEDA729-4DE6-48CC-98DC-547454D35A8E"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DSoundVolume
    {
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void AboutBox();
    }

}
