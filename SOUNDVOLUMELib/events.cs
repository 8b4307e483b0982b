using System;
using System.Runtime.InteropServices;

namespace SOUNDVOLUMELib
{
    /// <summary>
    /// The control's event dispinterface. The control fires no events through it, so it declares
    /// no methods.
    /// </summary>
    [ComImport, Guid("1ADA4E0A-955A-496D-A404-ACC85C87C9E4"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DSoundVolumeEvents
    {
    }

    [ComVisible(false), ComEventInterface(typeof(_DSoundVolumeEvents), typeof(_DSoundVolumeEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _DSoundVolumeEvents_Event
    {
    }

    [ComImport, Guid("0DEDA729-4DE6-48CC-98DC-547454D35A8E"), CoClass(typeof(SoundVolumeClass))]
    public interface SoundVolume : _DSoundVolume, _DSoundVolumeEvents_Event
    {
    }

    internal sealed partial class _DSoundVolumeEvents_EventProvider
    {
        /// <summary>
        /// Unadvises every sink still held and lets go of the connection point.
        /// </summary>
        public void Finalize()
        {
            if (m_ConnectionPoint == null)
            {
                return;
            }
            foreach (_DSoundVolumeEvents_SinkHelper sink in m_aEventSinkHelpers)
            {
                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
            }
            m_aEventSinkHelpers.Clear();
            Marshal.ReleaseComObject(m_ConnectionPoint);
            m_ConnectionPoint = null;
        }
    }
}
