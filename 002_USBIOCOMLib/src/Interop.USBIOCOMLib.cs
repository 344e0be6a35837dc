/*
 * Declares the integer codes that code in the USBIOCOMLib namespace compares against or passes in:
 * operation status codes, information flags, a pipe option bit, and USB pipe, recipient and
 * request kinds. The enums have no behavior and share no state. Each member is a fixed integer, so
 * casting to or from int keeps exactly the numbers shown.
 */
namespace USBIOCOMLib
{
    /// <summary>
    /// USBIO_ERR_SUCCESS is 0 and every other member is negative, so a result below zero is one of
    /// the failure codes here. Members are sorted by name, not by value. Casting an int that
    /// matches no member still succeeds, and ToString then returns just the number.
    /// </summary>
    public enum _USBIOCOM_ERR_CODES
    {
        USBIO_ERR_ALREADY_BOUND = -536866808,
        USBIO_ERR_ALREADY_CALLED = -536829935,
        USBIO_ERR_ALREADY_CONFIGURED = -536866811,
        USBIO_ERR_BAD_START_FRAME = -536868352,
        USBIO_ERR_BTSTUFF = -536870910,
        USBIO_ERR_BUFFER_OVERRUN = -536870900,
        USBIO_ERR_BUFFER_TOO_LARGE = -536829942,
        USBIO_ERR_BUFFER_TOO_SMALL = -536829946,
        USBIO_ERR_BUFFER_UNDERRUN = -536870899,
        USBIO_ERR_BULK_RESTRICTION = -536866686,
        USBIO_ERR_CANCELED = -536805376,
        USBIO_ERR_CANCELING = -536739840,
        USBIO_ERR_CONTROL_NOT_SUPPORTED = -536866805,
        USBIO_ERR_CRC = -536870911,
        USBIO_ERR_DATA_OVERRUN = -536870904,
        USBIO_ERR_DATA_TOGGLE_MISMATCH = -536870909,
        USBIO_ERR_DATA_UNDERRUN = -536870903,
        USBIO_ERR_DEMO_EXPIRED = -536866791,
        USBIO_ERR_DEV_NOT_RESPONDING = -536870907,
        USBIO_ERR_DEVICE_ALREADY_OPEN = -536829936,
        USBIO_ERR_DEVICE_NOT_FOUND = -536866560,
        USBIO_ERR_DEVICE_NOT_OPEN = -536866558,
        USBIO_ERR_DEVICE_NOT_PRESENT = -536866806,
        USBIO_ERR_ENDPOINT_HALTED = -536870864,
        USBIO_ERR_EP0_RESTRICTION = -536866685,
        USBIO_ERR_ERROR_BUSY = -536869888,
        USBIO_ERR_ERROR_SHORT_TRANSFER = -536868608,
        USBIO_ERR_FAILED = -536866816,
        USBIO_ERR_FIFO = -536870896,
        USBIO_ERR_FRAME_CONTROL_NOT_OWNED = -536867584,
        USBIO_ERR_FRAME_CONTROL_OWNED = -536867840,
        USBIO_ERR_INTERFACE_NOT_FOUND = -536866794,
        USBIO_ERR_INTERNAL_HC_ERROR = -536868864,
        USBIO_ERR_INVALID_ARRAY = -536829937,
        USBIO_ERR_INVALID_DEVICE_STATE = -536866793,
        USBIO_ERR_INVALID_DIRECTION = -536866800,
        USBIO_ERR_INVALID_FUNCTION_PARAM = -536866555,
        USBIO_ERR_INVALID_INBUFFER = -536866815,
        USBIO_ERR_INVALID_IOCTL = -536866801,
        USBIO_ERR_INVALID_ISO_BUFFER = -536829939,
        USBIO_ERR_INVALID_ISO_PACKET = -536866796,
        USBIO_ERR_INVALID_OUTBUFFER = -536866814,
        USBIO_ERR_INVALID_PARAM = -536866792,
        USBIO_ERR_INVALID_PARAMETER = -536870144,
        USBIO_ERR_INVALID_PIPE_HANDLE = -536869376,
        USBIO_ERR_INVALID_PIPE_TYPE = -536829944,
        USBIO_ERR_INVALID_POWER_STATE = -536866790,
        USBIO_ERR_INVALID_RECIPIENT = -536866803,
        USBIO_ERR_INVALID_TYPE = -536866802,
        USBIO_ERR_INVALID_URB_FUNCTION = -536870400,
        USBIO_ERR_ISO_RESTRICTION = -536866687,
        USBIO_ERR_ISOCH_REQUEST_FAILED = -536868096,
        USBIO_ERR_NO_BANDWIDTH = -536869120,
        USBIO_ERR_NO_BUFFER = -536829943,
        USBIO_ERR_NO_DATA = -536829947,
        USBIO_ERR_NO_INTERFACE = -536829949,
        USBIO_ERR_NO_MEMORY = -536870656,
        USBIO_ERR_NO_SUCH_DEVICE_INSTANCE = -536866556,
        USBIO_ERR_NOT_ACCESSED = -536870897,
        USBIO_ERR_NOT_BOUND = -536866807,
        USBIO_ERR_NOT_CONFIGURED = -536866810,
        USBIO_ERR_NOT_ENUMERATED = -536829951,
        USBIO_ERR_OPEN_PIPES = -536866809,
        USBIO_ERR_OUT_OF_ADDRESS_SPACE = -536866795,
        USBIO_ERR_OUT_OF_MEMORY = -536866813,
        USBIO_ERR_PENDING_REQUESTS = -536866812,
        USBIO_ERR_PID_CHECK_FAILURE = -536870906,
        USBIO_ERR_PIPE_NOT_FOUND = -536866797,
        USBIO_ERR_PIPE_RESTRICTION = -536866684,
        USBIO_ERR_PIPE_SIZE_RESTRICTION = -536866683,
        USBIO_ERR_POOL_EMPTY = -536866798,
        USBIO_ERR_POWER_DOWN = -536866789,
        USBIO_ERR_READ_NOT_STARTED = -536829940,
        USBIO_ERR_REQUEST_FAILED = -536869632,
        USBIO_ERR_RESERVED1 = -536870902,
        USBIO_ERR_RESERVED2 = -536870901,
        USBIO_ERR_SET_CONFIGURATION_FAILED = -536866787,
        USBIO_ERR_STALL_PID = -536870908,
        USBIO_ERR_START_THREAD_FAILED = -536829948,
        USBIO_ERR_STATUS_ARRAY_TOO_SMALL = -536829938,
        /// <summary>
        /// Because this is 0, default(_USBIOCOM_ERR_CODES) and a freshly zeroed field both read as
        /// success.
        /// </summary>
        USBIO_ERR_SUCCESS = 0,
        USBIO_ERR_THREAD_IS_RUNNING = -536829945,
        USBIO_ERR_TIMEOUT = -536866804,
        USBIO_ERR_TOO_MANY_INTERFACES = -536829950,
        USBIO_ERR_TOO_MUCH_ISO_PACKETS = -536866799,
        USBIO_ERR_UNEXPECTED_PID = -536870905,
        USBIO_ERR_VERSION_MISMATCH = -536866788,
        USBIO_ERR_VID_RESTRICTION = -536866688,
        USBIO_ERR_WRITE_NOT_STARTED = -536829941
    }

    /// <summary>
    /// Each value is a distinct single bit, so several can be combined in one integer, for example
    /// 16 | 256 = 272. Test one flag with a mask, as in (value &amp; 256) != 0. The enum has no
    /// [Flags] attribute, so ToString on 272 yields "272" rather than member names.
    /// </summary>
    public enum _USBIOCOM_INFO_FLAGS
    {
        USBIOCOM_INFOFLAG_CHECKED_BUILD = 16,
        USBIOCOM_INFOFLAG_DEMO_VERSION = 32,
        USBIOCOM_INFOFLAG_LIGHT_VERSION = 256
    }

    public enum _USBIOCOM_PIPE_OPTION_FLAGS
    {
        /// <summary>
        /// 65536 is the single bit 1 &lt;&lt; 16, so it can be ORed into an option word and tested
        /// with (options &amp; 65536) != 0.
        /// </summary>
        USBIOCOM_SHORT_TRANSFER_OK = 65536
    }

    /// <summary>
    /// The numbers follow the USB two-bit endpoint transfer-type encoding: control 0, isochronous
    /// 1, bulk 2, interrupt 3. That is why the declaration order differs from the numeric order.
    /// </summary>
    public enum _USBIOCOM_PIPE_TYPE
    {
        USBIOCOM_PipeTypeControl = 0,
        USBIOCOM_PipeTypeInterrupt = 3,
        USBIOCOM_PipeTypeIsochronous = 1,
        USBIOCOM_PipeTypeBulk = 2
    }

    /// <summary>
    /// The values match the USB setup packet's recipient field: device 0, interface 1, endpoint 2,
    /// other 3. Only these four are named, so any other value cast in is unnamed.
    /// </summary>
    public enum _USBIOCOM_REQUEST_RECIPIENT
    {
        USBIOCOM_RecipientDevice = 0,
        USBIOCOM_RecipientInterface = 1,
        USBIOCOM_RecipientEndpoint = 2,
        USBIOCOM_RecipientOther = 3
    }

    /// <summary>
    /// Class 1 and vendor 2 match the USB request-type field. No member has the value 0, so the
    /// default value of this enum is not a named member.
    /// </summary>
    public enum _USBIOCOM_REQUEST_TYPE
    {
        USBIOCOM_RequestTypeClass = 1,
        USBIOCOM_RequestTypeVendor = 2
    }
}
