/*
 * Gives each coclass name an interface that inherits its default COM interface, so that a
 * FormFiller, RfIdentity or RfCommand_* value carries the IFormFiller, IRfIdentity or
 * IOleCommandTarget members. The two structs copy the OLECMD and OLECMDTEXT layouts field by field
 * with 4-byte packing, so they marshal to the native form. The event provider's finalizer calls
 * Cleanup, which takes the provider's lock, unadvises every sink cookie on the connection point
 * and then releases it.
 */
using System.Runtime.InteropServices;

namespace ROBOFORMLib
{
    // The coclass interfaces, OLE command structures and event interface that the other
    // declarations of this library name. RfPasscard itself is the stand-in in stubs/RoboForm.

    public interface FormFiller : IFormFiller { }

    public interface BrowserHelper : IObjectWithSite { }

    public interface RfIdentity : IRfIdentity { }

    public interface RfToolbox { }

    public interface IRoboFormJSAddOn { }

    public interface RfCommand_CustomizeIEMenu : IOleCommandTarget { }
    public interface RfCommand_EditIdent : IOleCommandTarget { }
    public interface RfCommand_FillForms : IOleCommandTarget { }
    public interface RfCommand_Logoff : IOleCommandTarget { }
    public interface RfCommand_Options : IOleCommandTarget { }
    public interface RfCommand_PasswordGenerator : IOleCommandTarget { }
    public interface RfCommand_ResetFields : IOleCommandTarget { }
    public interface RfCommand_SavePass : IOleCommandTarget { }
    public interface RfCommand_SetFields : IOleCommandTarget { }
    public interface RfCommand_ShowToolbar : IOleCommandTarget { }
    public interface RfCommand_Sync : IOleCommandTarget { }
    public interface RfCommand_TaskBarIcon : IOleCommandTarget { }

    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct _tagOLECMD
    {
        public uint cmdID;
        public uint cmdf;
    }

    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct _tagOLECMDTEXT
    {
        public uint cmdtextf;
        public uint cwActual;
        public uint cwBuf;
        /// <summary>
        /// Holds only the first UTF-16 unit of the text, because the native buffer runs on past the
        /// struct for cwBuf units and this field alone cannot carry them.
        /// </summary>
        public ushort rgwz;
    }

    /// <summary>The event side of DRoboFormButtonEvents, with the accessors its provider implements.</summary>
    public interface DRoboFormButtonEvents_Event
    {
        void add_OnStatusChange(DRoboFormButtonEvents_OnStatusChangeEventHandler d);
        void remove_OnStatusChange(DRoboFormButtonEvents_OnStatusChangeEventHandler d);
    }

    internal sealed partial class DRoboFormButtonEvents_EventProvider
    {
        /// <summary>
        /// Runs on the finalizer thread once the provider is unreachable, so sinks that are still
        /// advised at that point are unadvised here rather than left on the COM object.
        /// </summary>
        ~DRoboFormButtonEvents_EventProvider()
        {
            Cleanup();
        }

        /// <summary>Unadvises every sink and releases the connection point.</summary>
        private void Cleanup()
        {
            // Locking on this keeps Cleanup from running while other code that locks the provider
            // changes the sink list.
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // After a first Cleanup the connection point is null, so a second call does
                // nothing.
                if (m_ConnectionPoint != null)
                {
                    foreach (DRoboFormButtonEvents_SinkHelper sinkHelper in m_aEventSinkHelpers)
                    {
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Releasing the connection point and clearing both fields leaves the provider
                    // holding no COM reference; the null is what the check above tests.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
    }
}
