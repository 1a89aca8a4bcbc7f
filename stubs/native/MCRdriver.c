/* Stand-in for MCRdriver.dll, the driver of the Navionics SD/CF card reader (Navionics_MMCard,
 * MCR1000/1001/1002). There is no reader and no card: MCR1000 reports "not present", the media
 * type is unknown and no serial number is given, so the card check refuses every chart. */

#define MCR_DEVICE_NULL (-2)
#define MCR_MEDIA_TYPE_UNKNOWN 3

/* MCR_IsPresent(ByRef bIsPresent As Boolean): a VB Boolean is marshalled as a 4-byte BOOL */
int MCR1000(int *present) { if (present) *present = 0; return MCR_DEVICE_NULL; }

/* MCR_GetMediaType(ByRef nType As Integer) */
int MCR1001(int *type) { if (type) *type = MCR_MEDIA_TYPE_UNKNOWN; return MCR_DEVICE_NULL; }

/* MCR_GetSerialNumber(nType, ByRef szSerialKey As String, ByRef nSize As Integer) */
int MCR1002(int type, char **serial, int *size) { if (size) *size = 0; return MCR_DEVICE_NULL; }
