/*
 * Stand-in for the native Modbus slave engine mbusslave.net.dll that FieldTalk (005) calls
 * (MbusSlaveServer.cs, MbusTcpSlaveProtocol.cs). A Modbus TCP slave: Debian's libmodbus does the
 * protocol (listen, accept, framing, replies, exceptions), and each request is served through the
 * data-table callbacks that addDataTable passes for the request's unit id. References handed to
 * the callbacks are FieldTalk's 1-based numbers (PDU address + 1); registers are host-order
 * 16-bit values, one byte per bit. A refusing callback gets an illegal-data-address exception.
 * Built by tools/setup.sh as libmbusslave.net.so, the name Mono probes for "mbusslave.net.dll"
 * in the folder of FieldTalk.dll.
 */
#define _GNU_SOURCE
#include <errno.h>
#include <sys/socket.h>
#include <stdlib.h>
#include <sys/select.h>
#include <uchar.h>
#include <unistd.h>
#include <modbus/modbus.h>

enum { SUCCESS, ILLEGAL_ARGUMENT, ILLEGAL_STATE, LISTEN_ERROR, IO_ERROR, ERROR_COUNT };

static const char16_t *errorTexts[ERROR_COUNT] = {
	u"Operation was successful",
	u"Illegal argument",
	u"Illegal state: server not started, or already started",
	u"Cannot listen on the TCP port (in use, or not permitted)",
	u"I/O error",
};

typedef int (*RegistersTable)(int startRef, uint16_t *regArr, int refCnt);
typedef int (*BitsTable)(int startRef, uint8_t *bitArr, int refCnt);

typedef struct {
	int configured;
	RegistersTable readHoldingRegisters, writeHoldingRegisters, readInputRegisters;
	BitsTable readCoils, writeCoils, readInputDiscretes;
} DataTable;

#define MAX_MASTERS 16

typedef struct {
	int port, timeout;                 /* timeout: ms serverLoop waits for a request */
	modbus_t *ctx;                     /* non-NULL while started */
	int listenFd, masters[MAX_MASTERS], masterCount;
	int totalCounter, successCounter;
	DataTable tables[256];
} Engine;

void *mbusSlave_createTcpProtocol(void)
{
	Engine *e = calloc(1, sizeof(Engine));
	if (e) {
		e->port = MODBUS_TCP_DEFAULT_PORT;
		e->timeout = 1000;
	}
	return e;
}

int mbusSlave_setPort(Engine *e, int portNo)
{
	if (!e || e->ctx)
		return ILLEGAL_STATE;
	if (portNo < 1 || portNo > 65535)
		return ILLEGAL_ARGUMENT;
	e->port = portNo;
	return SUCCESS;
}

int mbusSlave_configureCallbacks(Engine *e, int slaveAddr,
	RegistersTable readHoldingRegisters, RegistersTable writeHoldingRegisters,
	RegistersTable readInputRegisters, BitsTable readCoils, BitsTable writeCoils,
	BitsTable readInputDiscretes, void *readEnron, void *writeEnron,
	void *readExceptionStatus, void *timeOutHandler)
{
	if (!e)
		return ILLEGAL_STATE;
	if (slaveAddr < 0 || slaveAddr > 255)
		return ILLEGAL_ARGUMENT;
	e->tables[slaveAddr] = (DataTable) { 1, readHoldingRegisters, writeHoldingRegisters,
		readInputRegisters, readCoils, writeCoils, readInputDiscretes };
	return SUCCESS;
}

int mbusSlave_startupServer(Engine *e)
{
	if (!e || e->ctx)
		return ILLEGAL_STATE;
	e->ctx = modbus_new_tcp(NULL, e->port);
	if (!e->ctx)
		return IO_ERROR;
	e->listenFd = modbus_tcp_listen(e->ctx, MAX_MASTERS);
	if (e->listenFd < 0) {
		modbus_free(e->ctx);
		e->ctx = NULL;
		return LISTEN_ERROR;
	}
	return SUCCESS;
}

void mbusSlave_shutdownServer(Engine *e)
{
	if (!e || !e->ctx)
		return;
	while (e->masterCount > 0)
		close(e->masters[--e->masterCount]);
	close(e->listenFd);
	modbus_free(e->ctx);
	e->ctx = NULL;
}

void mbusSlave_destroyProtocol(Engine *e)
{
	mbusSlave_shutdownServer(e);
	free(e);
}

/* Serves one request from a master: -1 when the master is gone or its frame was bad. */
static int serveRequest(Engine *e, int fd)
{
	uint8_t req[MODBUS_TCP_MAX_ADU_LENGTH], bits[MODBUS_MAX_READ_BITS];
	uint16_t regs[MODBUS_MAX_WRITE_REGISTERS];
	int len, h, fc, addr, nb, i, answer = -1;    /* answer: -1 table not asked, 0 refused, 1 served */
	modbus_mapping_t *map;
	DataTable *t;

	modbus_set_socket(e->ctx, fd);
	len = modbus_receive(e->ctx, req);
	if (len <= 0)
		return len;
	e->totalCounter++;
	h = modbus_get_header_length(e->ctx);
	/* libmodbus takes a function it doesn't know as a lone byte: drop the rest of its PDU */
	if ((i = (req[4] << 8 | req[5]) - (len - h + 1)) > 0)
		recv(fd, bits, i < MODBUS_MAX_PDU_LENGTH ? i : MODBUS_MAX_PDU_LENGTH, MSG_DONTWAIT);
	t = &e->tables[req[h - 1]];
	if (!t->configured)
		return 0;                           /* no table for this unit: no answer, as on a bus */
	fc = req[h];
	addr = req[h + 1] << 8 | req[h + 2];
	nb = req[h + 3] << 8 | req[h + 4];      /* the value, for the single writes */
	switch (fc) {
	case MODBUS_FC_READ_COILS:
	case MODBUS_FC_READ_DISCRETE_INPUTS:
		map = modbus_mapping_new_start_address(addr, nb, addr, nb, 0, 0, 0, 0);
		if (nb >= 1 && nb <= MODBUS_MAX_READ_BITS)
			answer = fc == MODBUS_FC_READ_COILS ? t->readCoils(addr + 1, map->tab_bits, nb)
				: t->readInputDiscretes(addr + 1, map->tab_input_bits, nb);
		break;
	case MODBUS_FC_READ_HOLDING_REGISTERS:
	case MODBUS_FC_READ_INPUT_REGISTERS:
		map = modbus_mapping_new_start_address(0, 0, 0, 0, addr, nb, addr, nb);
		if (nb >= 1 && nb <= MODBUS_MAX_READ_REGISTERS)
			answer = fc == MODBUS_FC_READ_HOLDING_REGISTERS ? t->readHoldingRegisters(addr + 1, map->tab_registers, nb)
				: t->readInputRegisters(addr + 1, map->tab_input_registers, nb);
		break;
	case MODBUS_FC_WRITE_SINGLE_COIL:
		map = modbus_mapping_new_start_address(addr, 1, 0, 0, 0, 0, 0, 0);
		bits[0] = nb != 0;
		if (nb == 0xFF00 || nb == 0)
			answer = t->writeCoils(addr + 1, bits, 1);
		break;
	case MODBUS_FC_WRITE_SINGLE_REGISTER:
		map = modbus_mapping_new_start_address(0, 0, 0, 0, addr, 1, 0, 0);
		regs[0] = nb;
		answer = t->writeHoldingRegisters(addr + 1, regs, 1);
		break;
	case MODBUS_FC_WRITE_MULTIPLE_COILS:
		map = modbus_mapping_new_start_address(addr, nb, 0, 0, 0, 0, 0, 0);
		if (nb >= 1 && nb <= MODBUS_MAX_WRITE_BITS && req[h + 5] * 8 >= nb) {
			modbus_set_bits_from_bytes(bits, 0, nb, req + h + 6);
			answer = t->writeCoils(addr + 1, bits, nb);
		}
		break;
	case MODBUS_FC_WRITE_MULTIPLE_REGISTERS:
		map = modbus_mapping_new_start_address(0, 0, 0, 0, addr, nb, 0, 0);
		if (nb >= 1 && nb <= MODBUS_MAX_WRITE_REGISTERS && req[h + 5] == nb * 2) {
			for (i = 0; i < nb; i++)
				regs[i] = req[h + 6 + 2 * i] << 8 | req[h + 7 + 2 * i];
			answer = t->writeHoldingRegisters(addr + 1, regs, nb);
		}
		break;
	default:
		return modbus_reply_exception(e->ctx, req, MODBUS_EXCEPTION_ILLEGAL_FUNCTION) < 0 ? -1 : 0;
	}
	/* A count or value out of range is answered by libmodbus's own checks. */
	if (answer == 0)
		len = modbus_reply_exception(e->ctx, req, MODBUS_EXCEPTION_ILLEGAL_DATA_ADDRESS);
	else
		len = modbus_reply(e->ctx, req, len, map);
	modbus_mapping_free(map);
	if (answer == 1 && len > 0)
		e->successCounter++;
	return len < 0 ? -1 : 0;
}

/* Waits up to the timeout for masters and their requests, and serves what has come. */
int mbusSlave_serverLoop(Engine *e)
{
	fd_set ready;
	struct timeval wait;
	int i, fd, top;

	if (!e || !e->ctx)
		return ILLEGAL_STATE;
	FD_ZERO(&ready);
	FD_SET(e->listenFd, &ready);
	top = e->listenFd;
	for (i = 0; i < e->masterCount; i++) {
		FD_SET(e->masters[i], &ready);
		if (e->masters[i] > top)
			top = e->masters[i];
	}
	wait.tv_sec = e->timeout / 1000;
	wait.tv_usec = e->timeout % 1000 * 1000;
	if (select(top + 1, &ready, NULL, NULL, &wait) < 0)
		return errno == EINTR ? SUCCESS : IO_ERROR;
	for (i = e->masterCount - 1; i >= 0; i--)
		if (FD_ISSET(e->masters[i], &ready) && serveRequest(e, e->masters[i]) < 0) {
			close(e->masters[i]);
			e->masters[i] = e->masters[--e->masterCount];
		}
	if (FD_ISSET(e->listenFd, &ready) && (fd = accept4(e->listenFd, NULL, NULL, SOCK_CLOEXEC)) >= 0) {
		if (e->masterCount < MAX_MASTERS)
			e->masters[e->masterCount++] = fd;
		else
			close(fd);
	}
	return SUCCESS;
}

int mbusSlave_isStarted(Engine *e)
{
	return e && e->ctx;
}

int mbusSlave_getConnectionStatus(Engine *e)
{
	return e && e->masterCount > 0;
}

int mbusSlave_getTimeout(Engine *e)
{
	return e ? e->timeout : 0;
}

int mbusSlave_setTimeout(Engine *e, int timeOut)
{
	if (!e)
		return ILLEGAL_STATE;
	if (timeOut < 1)
		return ILLEGAL_ARGUMENT;
	e->timeout = timeOut;
	return SUCCESS;
}

int mbusSlave_getTotalCounter(Engine *e)
{
	return e ? e->totalCounter : 0;
}

void mbusSlave_resetTotalCounter(Engine *e)
{
	if (e)
		e->totalCounter = 0;
}

int mbusSlave_getSuccessCounter(Engine *e)
{
	return e ? e->successCounter : 0;
}

void mbusSlave_resetSuccessCounter(Engine *e)
{
	if (e)
		e->successCounter = 0;
}

const char16_t *mbusSlave_getErrorText(int errCode)
{
	return errCode >= 0 && errCode < ERROR_COUNT ? errorTexts[errCode] : u"Unknown error code";
}
