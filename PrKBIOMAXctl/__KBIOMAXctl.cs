// The outgoing interface the sink helper implements and the delegate type each of its
// notifications is forwarded to. The signatures are the sink helper's methods, unchanged.
namespace PrKBIOMAXctl
{
    /// <summary>
    /// The terminal's notification interface. The GUID is the one the event provider asks the
    /// connection point container for.
    /// </summary>
    [global::System.Runtime.InteropServices.Guid("64b4d06c-e163-47f2-b604-52b906913818")]
    public interface __KBIOMAXctl
    {
        /// <summary>
        /// Each member here is implemented by __KBIOMAXctl_SinkHelper with the same signature, and
        /// that method forwards to the delegate type below whose name embeds the member's name.
        /// Adding, removing or changing a member therefore means changing the matching delegate,
        /// the sink method and its delegate field together, or the sink stops compiling as an
        /// implementation of this interface.
        /// </summary>
        void AnsInputUART(ref byte numUART, ref string ins, ref string data);
        void AnsUserNum(ref byte a, ref byte b);
        void AnsUserGet(ref byte a, ref byte b, ref string c);
        /// <summary>
        /// AnsUserChk through AnsUserDelAll share one shape, a single ref byte, but each is a
        /// separate member. Each one reaches only its own delegate in the sink.
        /// </summary>
        void AnsUserChk(ref byte a);
        void AnsUserAdd(ref byte a);
        void AnsUserDel(ref byte a);
        void AnsUserDelAll(ref byte a);
        void OnKey(ref string key);
        void OnTrack(ref string track);
        void AnsAutonomousIdentify(ref byte a, ref string b);
        void AnsAutonomousIdentifyV2(ref byte a, ref byte b, ref string c);
        void AnsLock(ref byte a);
        void AnsOfflineMode(ref byte a);
        void AnsGetTALog1(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f, ref byte g, ref byte h);
        void AnsGetTALog2(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f, ref byte g, ref string h, ref string i);
        void AnsGetTALogCount(ref byte a, ref byte b, ref byte c);
        void AnsDelAllTALog(ref byte a);
        void IdentificationRequest(ref string a);
        void IdentificationRequestV2(ref string a);
        void AnsGetCrashInfo(ref string a);
        /// <summary>
        /// In the crash group, AnsGetCrashInfo and OnCrashInfo each carry one string, while
        /// AnsClearCrashInfo carries nothing back.
        /// </summary>
        void AnsClearCrashInfo();
        void OnCrashInfo(ref string a);
        /// <summary>
        /// c is declared as System.Array by ref. A handler may assign a different array of any
        /// element type or rank, and the caller receives that replacement, because this signature
        /// fixes no element type.
        /// </summary>
        void AnsSendTrama(ref byte a, ref short b, ref global::System.Array c, ref short d);
        void FrameDelay();
        void FrameError();
        void ErrOpCode();
        void NodeTimeOut();
        void AnsGetFirmwareVersion(ref byte a, ref byte b);
        void AnsGetFirmwareVersion3(ref byte a, ref byte b, ref byte c);
        void TCPClose();
        void AnsTestNodeLink();
        void AnsHotReset();
        /// <summary>
        /// AnsGetCFG and AnsGetCFG2 deliver six bytes each, but AnsSetCFG, AnsSetCFG2 and
        /// AnsFactoryCFG take none, so those replies hand a handler no values.
        /// </summary>
        void AnsGetCFG(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f);
        void AnsGetCFG2(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f);
        void AnsSetCFG();
        void AnsSetCFG2();
        void AnsFactoryCFG();
        /// <summary>
        /// AnsGetConfig and AnsGetConfigNet deliver a leading byte followed by a byte or a string.
        /// Their set counterparts deliver only that one byte.
        /// </summary>
        void AnsGetConfig(ref byte a, ref byte b);
        void AnsSetConfig(ref byte a);
        void AnsGetConfigNet(ref byte a, ref string b);
        void AnsSetConfigNet(ref byte a);
        void AnsFactoryConfig();
        /// <summary>
        /// From here to AnsSwitchBacklight every member takes no arguments, except
        /// OnStatusDigitalOutput and OnStatusRelay, which take two bytes each.
        /// </summary>
        void AnsActivateDigitalOutput();
        void AnsSwitchDigitalOutput();
        void OnStatusDigitalOutput(ref byte a, ref byte b);
        void AnsActivateRelay();
        void AnsSwitchRelay();
        void OnStatusRelay(ref byte a, ref byte b);
        void AnsClearDisplay();
        void AnsWriteDisplay();
        void AnsWriteDisplay2();
        void AnsActivateBacklight();
        void AnsSwitchBacklight();
        void OnDigitalInput(ref byte a);
        void AnsGetStatusReader(ref byte a, ref string b);
        /// <summary>
        /// AnsOpticBarrier, AnsEnableOptBar and AnsDisableOptBar each deliver one byte to separate
        /// delegates.
        /// </summary>
        void AnsOpticBarrier(ref byte a);
        void AnsEnableOptBar(ref byte a);
        void AnsDisableOptBar(ref byte a);
        /// <summary>
        /// AnsOutputFP and AnsOutputUART take no arguments. AnsInputFP and AnsInputUART deliver an
        /// ins and a data string, and AnsInputUART also puts numUART ahead of them.
        /// </summary>
        void AnsOutputFP();
        void AnsInputFP(ref string ins, ref string data);
        void AnsOutputUART();
    }

    /// <summary>
    /// Each delegate copies the parameter list of the interface member named between the
    /// __KBIOMAXctl_ prefix and EventHandler, ref modifiers included. The sink calls its field of
    /// this type with its own parameters, so a mismatch in type, order or ref makes that call fail
    /// to compile.
    /// </summary>
    public delegate void __KBIOMAXctl_AnsInputUARTEventHandler(ref byte numUART, ref string ins, ref string data);
    public delegate void __KBIOMAXctl_AnsUserNumEventHandler(ref byte a, ref byte b);
    public delegate void __KBIOMAXctl_AnsUserGetEventHandler(ref byte a, ref byte b, ref string c);
    public delegate void __KBIOMAXctl_AnsUserChkEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsUserAddEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsUserDelEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsUserDelAllEventHandler(ref byte a);
    /// <summary>
    /// If a multicast delegate built with + is stored in the sink's field, its targets run in order
    /// on the same ref variable. Each target sees key as the one before left it, and the caller
    /// gets the last value written.
    /// </summary>
    public delegate void __KBIOMAXctl_OnKeyEventHandler(ref string key);
    public delegate void __KBIOMAXctl_OnTrackEventHandler(ref string track);
    public delegate void __KBIOMAXctl_AnsAutonomousIdentifyEventHandler(ref byte a, ref string b);
    public delegate void __KBIOMAXctl_AnsAutonomousIdentifyV2EventHandler(ref byte a, ref byte b, ref string c);
    public delegate void __KBIOMAXctl_AnsLockEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsOfflineModeEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsGetTALog1EventHandler(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f, ref byte g, ref byte h);
    public delegate void __KBIOMAXctl_AnsGetTALog2EventHandler(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f, ref byte g, ref string h, ref string i);
    public delegate void __KBIOMAXctl_AnsGetTALogCountEventHandler(ref byte a, ref byte b, ref byte c);
    public delegate void __KBIOMAXctl_AnsDelAllTALogEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_IdentificationRequestEventHandler(ref string a);
    public delegate void __KBIOMAXctl_IdentificationRequestV2EventHandler(ref string a);
    public delegate void __KBIOMAXctl_AnsGetCrashInfoEventHandler(ref string a);
    /// <summary>
    /// Several notifications share this empty signature, yet each has its own delegate type. A
    /// delegate instance of one type cannot be stored in another's field without wrapping it in a
    /// new delegate of that type.
    /// </summary>
    public delegate void __KBIOMAXctl_AnsClearCrashInfoEventHandler();
    public delegate void __KBIOMAXctl_OnCrashInfoEventHandler(ref string a);
    public delegate void __KBIOMAXctl_AnsSendTramaEventHandler(ref byte a, ref short b, ref global::System.Array c, ref short d);
    public delegate void __KBIOMAXctl_FrameDelayEventHandler();
    public delegate void __KBIOMAXctl_FrameErrorEventHandler();
    public delegate void __KBIOMAXctl_ErrOpCodeEventHandler();
    public delegate void __KBIOMAXctl_NodeTimeOutEventHandler();
    public delegate void __KBIOMAXctl_AnsGetFirmwareVersionEventHandler(ref byte a, ref byte b);
    public delegate void __KBIOMAXctl_AnsGetFirmwareVersion3EventHandler(ref byte a, ref byte b, ref byte c);
    public delegate void __KBIOMAXctl_TCPCloseEventHandler();
    public delegate void __KBIOMAXctl_AnsTestNodeLinkEventHandler();
    public delegate void __KBIOMAXctl_AnsHotResetEventHandler();
    /// <summary>
    /// The AnsGetCFG and AnsGetCFG2 handler types have identical parameter lists but are distinct
    /// types. One method can be attached to both, through a separate delegate instance for each
    /// field.
    /// </summary>
    public delegate void __KBIOMAXctl_AnsGetCFGEventHandler(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f);
    public delegate void __KBIOMAXctl_AnsGetCFG2EventHandler(ref byte a, ref byte b, ref byte c, ref byte d, ref byte e, ref byte f);
    public delegate void __KBIOMAXctl_AnsSetCFGEventHandler();
    public delegate void __KBIOMAXctl_AnsSetCFG2EventHandler();
    public delegate void __KBIOMAXctl_AnsFactoryCFGEventHandler();
    public delegate void __KBIOMAXctl_AnsGetConfigEventHandler(ref byte a, ref byte b);
    public delegate void __KBIOMAXctl_AnsSetConfigEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsGetConfigNetEventHandler(ref byte a, ref string b);
    public delegate void __KBIOMAXctl_AnsSetConfigNetEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsFactoryConfigEventHandler();
    public delegate void __KBIOMAXctl_AnsActivateDigitalOutputEventHandler();
    public delegate void __KBIOMAXctl_AnsSwitchDigitalOutputEventHandler();
    public delegate void __KBIOMAXctl_OnStatusDigitalOutputEventHandler(ref byte a, ref byte b);
    public delegate void __KBIOMAXctl_AnsActivateRelayEventHandler();
    public delegate void __KBIOMAXctl_AnsSwitchRelayEventHandler();
    public delegate void __KBIOMAXctl_OnStatusRelayEventHandler(ref byte a, ref byte b);
    public delegate void __KBIOMAXctl_AnsClearDisplayEventHandler();
    public delegate void __KBIOMAXctl_AnsWriteDisplayEventHandler();
    public delegate void __KBIOMAXctl_AnsWriteDisplay2EventHandler();
    public delegate void __KBIOMAXctl_AnsActivateBacklightEventHandler();
    public delegate void __KBIOMAXctl_AnsSwitchBacklightEventHandler();
    public delegate void __KBIOMAXctl_OnDigitalInputEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsGetStatusReaderEventHandler(ref byte a, ref string b);
    public delegate void __KBIOMAXctl_AnsOpticBarrierEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsEnableOptBarEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsDisableOptBarEventHandler(ref byte a);
    public delegate void __KBIOMAXctl_AnsOutputFPEventHandler();
    public delegate void __KBIOMAXctl_AnsInputFPEventHandler(ref string ins, ref string data);
    /// <summary>
    /// Like every delegate here, this one is public at namespace level. Code outside the sink can
    /// therefore create instances and assign them to the sink's public fields.
    /// </summary>
    public delegate void __KBIOMAXctl_AnsOutputUARTEventHandler();
}
