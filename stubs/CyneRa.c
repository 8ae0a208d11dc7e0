/* Stand-in for the device library CyneRa.dll and the device behind it, which can't be had here.
 * It simulates a few serial ports and one USB HID device; the device answers each command by
 * sending its data back. Build: gcc -shared -fPIC -o stubs/libCyneRa.so stubs/CyneRa.c */
#include <stdio.h>

#define TEXT_SIZE 129
#define SET_GET_REPORT 0x20220529
#define HID_INTERRUPT 0

enum { OK, NO_SUCH_PORT, ALREADY_OPEN, BAD_BAUDRATE, BAD_REPORT_MODE, NOT_OPEN, BAD_LENGTH };

static const char *messages[] = {
    "Success", "No such port", "Port is already open", "Invalid baud rate",
    "Invalid report mode", "Port is not open", "Invalid data length"
};

struct port { int number; const char *name; int hid; int open; int mode; };

static struct port serial[] = { { 1, "COM1", 0 }, { 2, "COM2", 0 }, { 3, "COM3", 0 } };
static struct port usb_hid[] = { { 100, "USB HID Device", 1 } };
#define COUNT(a) ((int)(sizeof(a) / sizeof((a)[0])))

static struct port *find(int number)
{
    int i;
    for (i = 0; i < COUNT(serial); i++)
        if (serial[i].number == number) return &serial[i];
    for (i = 0; i < COUNT(usb_hid); i++)
        if (usb_hid[i].number == number) return &usb_hid[i];
    return NULL;
}

int BRIBEVIK_GetVersion(unsigned char *strName)
{
    snprintf((char *)strName, TEXT_SIZE, "1.0.0 (stand-in)");
    return OK;
}

int BRIBEVIK_GetPortList(int *numOfCom, int *numOfUsbHid)
{
    numOfCom[0] = COUNT(serial);
    numOfUsbHid[0] = COUNT(usb_hid);
    return OK;
}

int BRIBEVIK_GetPortAttributes(int idx, int *portNum, unsigned char *friendName)
{
    struct port *p;
    if (idx >= 0 && idx < COUNT(serial)) p = &serial[idx];
    else if (idx >= 100 && idx - 100 < COUNT(usb_hid)) p = &usb_hid[idx - 100];
    else return NO_SUCH_PORT;
    portNum[0] = p->number;
    snprintf((char *)friendName, TEXT_SIZE, "%s", p->name);
    return OK;
}

int BRIBEVIK_OpenPort(int nPort, int nbaud)
{
    struct port *p = find(nPort);
    if (p == NULL) return NO_SUCH_PORT;
    if (p->open) return ALREADY_OPEN;
    if (p->hid && nbaud != SET_GET_REPORT && nbaud != HID_INTERRUPT) return BAD_REPORT_MODE;
    if (!p->hid && nbaud <= 0) return BAD_BAUDRATE;
    p->open = 1;
    p->mode = nbaud;
    return OK;
}

int BRIBEVIK_ClosePort(int nPort)
{
    struct port *p = find(nPort);
    if (p == NULL) return NO_SUCH_PORT;
    if (!p->open) return NOT_OPEN;
    p->open = 0;
    return OK;
}

int BRIBEVIK_ExecuteCmd(int nPort, short Addr, unsigned char Cmd, unsigned char *Data, int *DataLen,
                        int TimeOut)
{
    struct port *p = find(nPort);
    int err = OK;
    (void)Addr; (void)Cmd; (void)TimeOut;
    if (p == NULL) err = NO_SUCH_PORT;
    else if (!p->open) err = NOT_OPEN;
    else if (DataLen[0] < 0 || DataLen[0] > (p->hid && p->mode == SET_GET_REPORT ? 59 : 506))
        err = BAD_LENGTH;
    /* The device sends the data back, so Data and DataLen already hold the reply; a failed
     * command has none. */
    if (err != OK) DataLen[0] = 0;
    return err;
}

int BRIBEVIK_ErrorString(int err_no, unsigned char *errmsg)
{
    if (err_no >= 0 && err_no < COUNT(messages))
        snprintf((char *)errmsg, TEXT_SIZE, "%s", messages[err_no]);
    else
        snprintf((char *)errmsg, TEXT_SIZE, "Unknown error %d", err_no);
    return OK;
}
