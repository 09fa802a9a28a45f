#pragma warning disable 1591

namespace PrKBIOMAXctl
{
    /// <summary>
    /// This helper class will be used to wrap the COM Connection point interfaces.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __KBIOMAXctl_SinkHelper : __KBIOMAXctl
    {
        /// <summary>
        /// Each m_...Delegate field pairs with the interface method of the same stem below. While
        /// the field is null, that method does nothing. Plain assignment replaces any earlier
        /// handler. Combining with += keeps both handlers, and they run in the order they were
        /// added.
        /// </summary>
        public __KBIOMAXctl_AnsInputUARTEventHandler m_AnsInputUARTDelegate;
        public __KBIOMAXctl_AnsUserNumEventHandler m_AnsUserNumDelegate;
        public __KBIOMAXctl_AnsUserGetEventHandler m_AnsUserGetDelegate;
        public __KBIOMAXctl_AnsUserChkEventHandler m_AnsUserChkDelegate;
        public __KBIOMAXctl_AnsUserAddEventHandler m_AnsUserAddDelegate;
        public __KBIOMAXctl_AnsUserDelEventHandler m_AnsUserDelDelegate;
        public __KBIOMAXctl_AnsUserDelAllEventHandler m_AnsUserDelAllDelegate;
        public __KBIOMAXctl_OnKeyEventHandler m_OnKeyDelegate;
        public __KBIOMAXctl_OnTrackEventHandler m_OnTrackDelegate;
        /// <summary>
        /// This field is separate from the V2 field below. A V2 call carries two bytes ahead of the
        /// string instead of one. A handler set on only one of the two fields is not run for calls
        /// made to the other.
        /// </summary>
        public __KBIOMAXctl_AnsAutonomousIdentifyEventHandler m_AnsAutonomousIdentifyDelegate;
        public __KBIOMAXctl_AnsAutonomousIdentifyV2EventHandler m_AnsAutonomousIdentifyV2Delegate;
        public __KBIOMAXctl_AnsLockEventHandler m_AnsLockDelegate;
        public __KBIOMAXctl_AnsOfflineModeEventHandler m_AnsOfflineModeDelegate;
        /// <summary>
        /// AnsGetTALog1 and AnsGetTALog2 use delegate types with different signatures: eight bytes,
        /// versus seven bytes and two strings. One method can serve both fields only if its
        /// parameters fit each signature.
        /// </summary>
        public __KBIOMAXctl_AnsGetTALog1EventHandler m_AnsGetTALog1Delegate;
        public __KBIOMAXctl_AnsGetTALog2EventHandler m_AnsGetTALog2Delegate;
        public __KBIOMAXctl_AnsGetTALogCountEventHandler m_AnsGetTALogCountDelegate;
        public __KBIOMAXctl_AnsDelAllTALogEventHandler m_AnsDelAllTALogDelegate;
        public __KBIOMAXctl_IdentificationRequestEventHandler m_IdentificationRequestDelegate;
        public __KBIOMAXctl_IdentificationRequestV2EventHandler m_IdentificationRequestV2Delegate;
        public __KBIOMAXctl_AnsGetCrashInfoEventHandler m_AnsGetCrashInfoDelegate;
        public __KBIOMAXctl_AnsClearCrashInfoEventHandler m_AnsClearCrashInfoDelegate;
        public __KBIOMAXctl_OnCrashInfoEventHandler m_OnCrashInfoDelegate;
        public __KBIOMAXctl_AnsSendTramaEventHandler m_AnsSendTramaDelegate;
        public __KBIOMAXctl_FrameDelayEventHandler m_FrameDelayDelegate;
        public __KBIOMAXctl_FrameErrorEventHandler m_FrameErrorDelegate;
        public __KBIOMAXctl_ErrOpCodeEventHandler m_ErrOpCodeDelegate;
        public __KBIOMAXctl_NodeTimeOutEventHandler m_NodeTimeOutDelegate;
        /// <summary>
        /// AnsGetFirmwareVersion delivers two bytes and AnsGetFirmwareVersion3 delivers three. Code
        /// that must react to either call needs a handler on both fields.
        /// </summary>
        public __KBIOMAXctl_AnsGetFirmwareVersionEventHandler m_AnsGetFirmwareVersionDelegate;
        public __KBIOMAXctl_AnsGetFirmwareVersion3EventHandler m_AnsGetFirmwareVersion3Delegate;
        public __KBIOMAXctl_TCPCloseEventHandler m_TCPCloseDelegate;
        public __KBIOMAXctl_AnsTestNodeLinkEventHandler m_AnsTestNodeLinkDelegate;
        public __KBIOMAXctl_AnsHotResetEventHandler m_AnsHotResetDelegate;
        public __KBIOMAXctl_AnsGetCFGEventHandler m_AnsGetCFGDelegate;
        public __KBIOMAXctl_AnsGetCFG2EventHandler m_AnsGetCFG2Delegate;
        public __KBIOMAXctl_AnsSetCFGEventHandler m_AnsSetCFGDelegate;
        public __KBIOMAXctl_AnsSetCFG2EventHandler m_AnsSetCFG2Delegate;
        public __KBIOMAXctl_AnsFactoryCFGEventHandler m_AnsFactoryCFGDelegate;
        public __KBIOMAXctl_AnsGetConfigEventHandler m_AnsGetConfigDelegate;
        public __KBIOMAXctl_AnsSetConfigEventHandler m_AnsSetConfigDelegate;
        public __KBIOMAXctl_AnsGetConfigNetEventHandler m_AnsGetConfigNetDelegate;
        public __KBIOMAXctl_AnsSetConfigNetEventHandler m_AnsSetConfigNetDelegate;
        public __KBIOMAXctl_AnsFactoryConfigEventHandler m_AnsFactoryConfigDelegate;
        public __KBIOMAXctl_AnsActivateDigitalOutputEventHandler m_AnsActivateDigitalOutputDelegate;
        public __KBIOMAXctl_AnsSwitchDigitalOutputEventHandler m_AnsSwitchDigitalOutputDelegate;
        public __KBIOMAXctl_OnStatusDigitalOutputEventHandler m_OnStatusDigitalOutputDelegate;
        public __KBIOMAXctl_AnsActivateRelayEventHandler m_AnsActivateRelayDelegate;
        public __KBIOMAXctl_AnsSwitchRelayEventHandler m_AnsSwitchRelayDelegate;
        public __KBIOMAXctl_OnStatusRelayEventHandler m_OnStatusRelayDelegate;
        public __KBIOMAXctl_AnsClearDisplayEventHandler m_AnsClearDisplayDelegate;
        public __KBIOMAXctl_AnsWriteDisplayEventHandler m_AnsWriteDisplayDelegate;
        public __KBIOMAXctl_AnsWriteDisplay2EventHandler m_AnsWriteDisplay2Delegate;
        public __KBIOMAXctl_AnsActivateBacklightEventHandler m_AnsActivateBacklightDelegate;
        public __KBIOMAXctl_AnsSwitchBacklightEventHandler m_AnsSwitchBacklightDelegate;
        public __KBIOMAXctl_OnDigitalInputEventHandler m_OnDigitalInputDelegate;
        public __KBIOMAXctl_AnsGetStatusReaderEventHandler m_AnsGetStatusReaderDelegate;
        public __KBIOMAXctl_AnsOpticBarrierEventHandler m_AnsOpticBarrierDelegate;
        public __KBIOMAXctl_AnsEnableOptBarEventHandler m_AnsEnableOptBarDelegate;
        public __KBIOMAXctl_AnsDisableOptBarEventHandler m_AnsDisableOptBarDelegate;
        public __KBIOMAXctl_AnsOutputFPEventHandler m_AnsOutputFPDelegate;
        public __KBIOMAXctl_AnsInputFPEventHandler m_AnsInputFPDelegate;
        public __KBIOMAXctl_AnsOutputUARTEventHandler m_AnsOutputUARTDelegate;

        /// <summary>
        /// This field is public and set to 0 by the constructor. No member of this class reads or
        /// changes it afterward, so any other value it holds is written by code outside this class.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Because the constructor is internal, only code in the same assembly can create the sink.
        /// Every delegate field keeps its default of null, so until handlers are assigned, every
        /// interface method returns without effect.
        /// </summary>
        internal __KBIOMAXctl_SinkHelper()
        {
            // No connection yet and no handlers attached.
            m_dwCookie = 0;
        }

        /// <summary>
        /// The three values come in by ref and reach the handler exactly as received.
        /// </summary>
        public void AnsInputUART(ref byte numUART, ref string ins, ref string data)
        {
            // The field is read on every call, so a handler assigned or cleared after construction
            // takes effect on the next incoming call.
            if (m_AnsInputUARTDelegate != null)
            {
                // The arguments are passed by ref, so a handler can overwrite numUART, ins or
                // data. The caller of this method then sees the new values.
                m_AnsInputUARTDelegate(ref numUART, ref ins, ref data);
                // An exception thrown by the handler is not caught in this method and propagates
                // to whoever called AnsInputUART.
                return;
            }
        }

        /// <summary>
        /// Passes the two bytes, each in the range 0 to 255, to the handler in the same order. A
        /// handler that writes to a or b changes the caller's variables.
        /// </summary>
        public void AnsUserNum(ref byte a, ref byte b)
        {
            if (m_AnsUserNumDelegate != null)
            {
                m_AnsUserNumDelegate(ref a, ref b);
                return;
            }
        }

        /// <summary>
        /// The first two arguments are both bytes, so the compiler would not catch them being
        /// passed in swapped order. a must stay ahead of b, followed by the string c.
        /// </summary>
        public void AnsUserGet(ref byte a, ref byte b, ref string c)
        {
            if (m_AnsUserGetDelegate != null)
            {
                m_AnsUserGetDelegate(ref a, ref b, ref c);
                return;
            }
        }

        /// <summary>
        /// AnsUserChk, AnsUserAdd, AnsUserDel and AnsUserDelAll all share this one-byte shape. Each
        /// reads only its own field, so a handler assigned to one is not called for the others.
        /// </summary>
        public void AnsUserChk(ref byte a)
        {
            if (m_AnsUserChkDelegate != null)
            {
                m_AnsUserChkDelegate(ref a);
                return;
            }
        }

        public void AnsUserAdd(ref byte a)
        {
            if (m_AnsUserAddDelegate != null)
            {
                m_AnsUserAddDelegate(ref a);
                return;
            }
        }

        public void AnsUserDel(ref byte a)
        {
            if (m_AnsUserDelDelegate != null)
            {
                m_AnsUserDelDelegate(ref a);
                return;
            }
        }

        public void AnsUserDelAll(ref byte a)
        {
            if (m_AnsUserDelAllDelegate != null)
            {
                m_AnsUserDelAllDelegate(ref a);
                return;
            }
        }

        /// <summary>
        /// Strings are immutable, so a handler can change what the caller sees only by assigning a
        /// new string to key. The ref parameter carries that new reference back.
        /// </summary>
        public void OnKey(ref string key)
        {
            if (m_OnKeyDelegate != null)
            {
                m_OnKeyDelegate(ref key);
                return;
            }
        }

        public void OnTrack(ref string track)
        {
            if (m_OnTrackDelegate != null)
            {
                m_OnTrackDelegate(ref track);
                return;
            }
        }

        /// <summary>
        /// If several handlers were combined into the field, they run in order on the same ref
        /// variables. Each one therefore sees any values that the handler before it wrote to a or
        /// b.
        /// </summary>
        public void AnsAutonomousIdentify(ref byte a, ref string b)
        {
            if (m_AnsAutonomousIdentifyDelegate != null)
            {
                m_AnsAutonomousIdentifyDelegate(ref a, ref b);
                return;
            }
        }

        public void AnsAutonomousIdentifyV2(ref byte a, ref byte b, ref string c)
        {
            if (m_AnsAutonomousIdentifyV2Delegate != null)
            {
                m_AnsAutonomousIdentifyV2Delegate(ref a, ref b, ref c);
                return;
            }
        }

        public void AnsLock(ref byte a)
        {
            if (m_AnsLockDelegate != null)
            {
                m_AnsLockDelegate(ref a);
                return;
            }
        }

        public void AnsOfflineMode(ref byte a)
        {
            if (m_AnsOfflineModeDelegate != null)
            {
                m_AnsOfflineModeDelegate(ref a);
                return;
            }
        }

        /// <summary>
        /// Eight bytes, a through h, are handed over by position. Because they all share one type,
        /// this argument order is the only thing that lines them up with the handler's parameters.
        /// </summary>
        public void AnsGetTALog1(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f, ref byte g, ref byte h)
        {
            if (m_AnsGetTALog1Delegate != null)
            {
                m_AnsGetTALog1Delegate(ref a, ref b, ref c, ref d, ref e, ref f, ref g, ref h);
                return;
            }
        }

        /// <summary>
        /// Seven bytes are followed by two strings. The handler may alter any of the bytes and may
        /// replace h or i with new strings, and the caller sees those changes.
        /// </summary>
        public void AnsGetTALog2(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f, ref byte g, ref string h, ref string i)
        {
            if (m_AnsGetTALog2Delegate != null)
            {
                m_AnsGetTALog2Delegate(ref a, ref b, ref c, ref d, ref e, ref f, ref g, ref h, ref i);
                return;
            }
        }

        /// <summary>
        /// Three bytes, all by ref, go to the handler in the order received.
        /// </summary>
        public void AnsGetTALogCount(ref byte a, ref byte b, ref byte c)
        {
            if (m_AnsGetTALogCountDelegate != null)
            {
                m_AnsGetTALogCountDelegate(ref a, ref b, ref c);
                return;
            }
        }

        public void AnsDelAllTALog(ref byte a)
        {
            if (m_AnsDelAllTALogDelegate != null)
            {
                m_AnsDelAllTALogDelegate(ref a);
                return;
            }
        }

        /// <summary>
        /// IdentificationRequest and IdentificationRequestV2 have the same one-string shape but
        /// read different fields. A handler attached to only one of them misses calls to the other.
        /// </summary>
        public void IdentificationRequest(ref string a)
        {
            if (m_IdentificationRequestDelegate != null)
            {
                m_IdentificationRequestDelegate(ref a);
                return;
            }
        }

        public void IdentificationRequestV2(ref string a)
        {
            if (m_IdentificationRequestV2Delegate != null)
            {
                m_IdentificationRequestV2Delegate(ref a);
                return;
            }
        }

        public void AnsGetCrashInfo(ref string a)
        {
            if (m_AnsGetCrashInfoDelegate != null)
            {
                m_AnsGetCrashInfoDelegate(ref a);
                return;
            }
        }

        /// <summary>
        /// This method takes no arguments, so the handler learns only that the call happened. The
        /// same holds for every parameterless method below.
        /// </summary>
        public void AnsClearCrashInfo()
        {
            if (m_AnsClearCrashInfoDelegate != null)
            {
                m_AnsClearCrashInfoDelegate();
                return;
            }
        }

        public void OnCrashInfo(ref string a)
        {
            if (m_OnCrashInfoDelegate != null)
            {
                m_OnCrashInfoDelegate(ref a);
                return;
            }
        }

        /// <summary>
        /// The Array parameter does not fix an element type, and it is passed by ref. A handler may
        /// change elements in place or assign a different array of another length or element type,
        /// and the caller sees whichever array the handler leaves. The two shorts range from -32768
        /// to 32767.
        /// </summary>
        public void AnsSendTrama(ref byte a, ref short b, ref global::System.Array c, ref short d)
        {
            if (m_AnsSendTramaDelegate != null)
            {
                m_AnsSendTramaDelegate(ref a, ref b, ref c, ref d);
                return;
            }
        }

        /// <summary>
        /// FrameDelay, FrameError, ErrOpCode and NodeTimeOut are four parameterless calls, each
        /// tied to its own field. A handler meant to see all four must be attached to each field
        /// separately.
        /// </summary>
        public void FrameDelay()
        {
            if (m_FrameDelayDelegate != null)
            {
                m_FrameDelayDelegate();
                return;
            }
        }

        public void FrameError()
        {
            if (m_FrameErrorDelegate != null)
            {
                m_FrameErrorDelegate();
                return;
            }
        }

        public void ErrOpCode()
        {
            if (m_ErrOpCodeDelegate != null)
            {
                m_ErrOpCodeDelegate();
                return;
            }
        }

        public void NodeTimeOut()
        {
            if (m_NodeTimeOutDelegate != null)
            {
                m_NodeTimeOutDelegate();
                return;
            }
        }

        public void AnsGetFirmwareVersion(ref byte a, ref byte b)
        {
            if (m_AnsGetFirmwareVersionDelegate != null)
            {
                m_AnsGetFirmwareVersionDelegate(ref a, ref b);
                return;
            }
        }

        public void AnsGetFirmwareVersion3(ref byte a, ref byte b, ref byte c)
        {
            if (m_AnsGetFirmwareVersion3Delegate != null)
            {
                m_AnsGetFirmwareVersion3Delegate(ref a, ref b, ref c);
                return;
            }
        }

        /// <summary>
        /// A parameterless call; when m_TCPCloseDelegate is null it returns without effect.
        /// </summary>
        public void TCPClose()
        {
            if (m_TCPCloseDelegate != null)
            {
                m_TCPCloseDelegate();
                return;
            }
        }

        public void AnsTestNodeLink()
        {
            if (m_AnsTestNodeLinkDelegate != null)
            {
                m_AnsTestNodeLinkDelegate();
                return;
            }
        }

        public void AnsHotReset()
        {
            if (m_AnsHotResetDelegate != null)
            {
                m_AnsHotResetDelegate();
                return;
            }
        }

        /// <summary>
        /// AnsGetCFG and AnsGetCFG2 both take six bytes, but their delegate types are distinct. One
        /// delegate instance cannot be stored in both fields. A method with six ref byte parameters
        /// can still be converted to each type separately.
        /// </summary>
        public void AnsGetCFG(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f)
        {
            if (m_AnsGetCFGDelegate != null)
            {
                m_AnsGetCFGDelegate(ref a, ref b, ref c, ref d, ref e, ref f);
                return;
            }
        }

        public void AnsGetCFG2(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f)
        {
            if (m_AnsGetCFG2Delegate != null)
            {
                m_AnsGetCFG2Delegate(ref a, ref b, ref c, ref d, ref e, ref f);
                return;
            }
        }

        /// <summary>
        /// AnsSetCFG, AnsSetCFG2 and AnsFactoryCFG are parameterless and independent of one
        /// another. Which one runs depends only on which interface method is called.
        /// </summary>
        public void AnsSetCFG()
        {
            if (m_AnsSetCFGDelegate != null)
            {
                m_AnsSetCFGDelegate();
                return;
            }
        }

        public void AnsSetCFG2()
        {
            if (m_AnsSetCFG2Delegate != null)
            {
                m_AnsSetCFG2Delegate();
                return;
            }
        }

        public void AnsFactoryCFG()
        {
            if (m_AnsFactoryCFGDelegate != null)
            {
                m_AnsFactoryCFGDelegate();
                return;
            }
        }

        /// <summary>
        /// The two bytes pass straight through. A value written to a or b by the handler replaces
        /// the caller's value.
        /// </summary>
        public void AnsGetConfig(ref byte a, ref byte b)
        {
            if (m_AnsGetConfigDelegate != null)
            {
                m_AnsGetConfigDelegate(ref a, ref b);
                return;
            }
        }

        public void AnsSetConfig(ref byte a)
        {
            if (m_AnsSetConfigDelegate != null)
            {
                m_AnsSetConfigDelegate(ref a);
                return;
            }
        }

        /// <summary>
        /// A byte and a string. The handler may assign b a new string, which replaces the caller's
        /// reference.
        /// </summary>
        public void AnsGetConfigNet(ref byte a, ref string b)
        {
            if (m_AnsGetConfigNetDelegate != null)
            {
                m_AnsGetConfigNetDelegate(ref a, ref b);
                return;
            }
        }

        public void AnsSetConfigNet(ref byte a)
        {
            if (m_AnsSetConfigNetDelegate != null)
            {
                m_AnsSetConfigNetDelegate(ref a);
                return;
            }
        }

        public void AnsFactoryConfig()
        {
            if (m_AnsFactoryConfigDelegate != null)
            {
                m_AnsFactoryConfigDelegate();
                return;
            }
        }

        public void AnsActivateDigitalOutput()
        {
            if (m_AnsActivateDigitalOutputDelegate != null)
            {
                m_AnsActivateDigitalOutputDelegate();
                return;
            }
        }

        public void AnsSwitchDigitalOutput()
        {
            if (m_AnsSwitchDigitalOutputDelegate != null)
            {
                m_AnsSwitchDigitalOutputDelegate();
                return;
            }
        }

        /// <summary>
        /// OnStatusDigitalOutput and OnStatusRelay both take two bytes but read separate fields.
        /// One handler method can be attached to both only if it fits both delegate types.
        /// </summary>
        public void OnStatusDigitalOutput(ref byte a, ref byte b)
        {
            if (m_OnStatusDigitalOutputDelegate != null)
            {
                m_OnStatusDigitalOutputDelegate(ref a, ref b);
                return;
            }
        }

        public void AnsActivateRelay()
        {
            if (m_AnsActivateRelayDelegate != null)
            {
                m_AnsActivateRelayDelegate();
                return;
            }
        }

        public void AnsSwitchRelay()
        {
            if (m_AnsSwitchRelayDelegate != null)
            {
                m_AnsSwitchRelayDelegate();
                return;
            }
        }

        public void OnStatusRelay(ref byte a, ref byte b)
        {
            if (m_OnStatusRelayDelegate != null)
            {
                m_OnStatusRelayDelegate(ref a, ref b);
                return;
            }
        }

        public void AnsClearDisplay()
        {
            if (m_AnsClearDisplayDelegate != null)
            {
                m_AnsClearDisplayDelegate();
                return;
            }
        }

        public void AnsWriteDisplay()
        {
            if (m_AnsWriteDisplayDelegate != null)
            {
                m_AnsWriteDisplayDelegate();
                return;
            }
        }

        public void AnsWriteDisplay2()
        {
            if (m_AnsWriteDisplay2Delegate != null)
            {
                m_AnsWriteDisplay2Delegate();
                return;
            }
        }

        public void AnsActivateBacklight()
        {
            if (m_AnsActivateBacklightDelegate != null)
            {
                m_AnsActivateBacklightDelegate();
                return;
            }
        }

        public void AnsSwitchBacklight()
        {
            if (m_AnsSwitchBacklightDelegate != null)
            {
                m_AnsSwitchBacklightDelegate();
                return;
            }
        }

        /// <summary>
        /// The single byte is passed by ref, so any value the handler writes, from 0 to 255, goes
        /// back to the caller.
        /// </summary>
        public void OnDigitalInput(ref byte a)
        {
            if (m_OnDigitalInputDelegate != null)
            {
                m_OnDigitalInputDelegate(ref a);
                return;
            }
        }

        /// <summary>
        /// A byte followed by a string; both are passed by ref in that order.
        /// </summary>
        public void AnsGetStatusReader(ref byte a, ref string b)
        {
            if (m_AnsGetStatusReaderDelegate != null)
            {
                m_AnsGetStatusReaderDelegate(ref a, ref b);
                return;
            }
        }

        /// <summary>
        /// AnsOpticBarrier, AnsEnableOptBar and AnsDisableOptBar each take one byte and each read
        /// only their own field.
        /// </summary>
        public void AnsOpticBarrier(ref byte a)
        {
            if (m_AnsOpticBarrierDelegate != null)
            {
                m_AnsOpticBarrierDelegate(ref a);
                return;
            }
        }

        public void AnsEnableOptBar(ref byte a)
        {
            if (m_AnsEnableOptBarDelegate != null)
            {
                m_AnsEnableOptBarDelegate(ref a);
                return;
            }
        }

        public void AnsDisableOptBar(ref byte a)
        {
            if (m_AnsDisableOptBarDelegate != null)
            {
                m_AnsDisableOptBarDelegate(ref a);
                return;
            }
        }

        public void AnsOutputFP()
        {
            if (m_AnsOutputFPDelegate != null)
            {
                m_AnsOutputFPDelegate();
                return;
            }
        }

        /// <summary>
        /// This call has the same shape as AnsInputUART but without the leading byte. The two
        /// strings, ins then data, are passed by ref, and a handler can replace either one.
        /// </summary>
        public void AnsInputFP(ref string ins, ref string data)
        {
            if (m_AnsInputFPDelegate != null)
            {
                m_AnsInputFPDelegate(ref ins, ref data);
                return;
            }
        }

        /// <summary>
        /// Like the other parameterless methods, this one returns the same way whether or not a
        /// handler ran, so the caller cannot tell if the call was handled.
        /// </summary>
        public void AnsOutputUART()
        {
            if (m_AnsOutputUARTDelegate != null)
            {
                m_AnsOutputUARTDelegate();
                return;
            }
        }
    }
}
#pragma warning restore 1591
