"""PLC stand-in: a Modbus slave for the program's tests and start.

Not a real PLC. One table of 65536 holding registers, all 0 at start, served on
127.0.0.1:5020 as Modbus TCP and on 127.0.0.1:5021 as RTU frames over TCP,
by Debian's python3-pymodbus. Run with /usr/bin/python3 stubs/plc.py.
"""
import asyncio
import logging

from pymodbus.datastore import (ModbusSequentialDataBlock, ModbusServerContext,
                                ModbusSlaveContext)
from pymodbus.framer.rtu_framer import ModbusRtuFramer
from pymodbus.framer.socket_framer import ModbusSocketFramer
from pymodbus.server.async_io import ModbusTcpServer


async def main():
    logging.getLogger("pymodbus").setLevel(logging.CRITICAL)  # a client that disconnects is no error here
    table = ModbusSlaveContext(hr=ModbusSequentialDataBlock(0, [0] * 65536), zero_mode=True)
    context = ModbusServerContext(slaves=table, single=True)
    servers = [ModbusTcpServer(context, framer, address=("127.0.0.1", port), allow_reuse_address=True)
               for framer, port in ((ModbusSocketFramer, 5020), (ModbusRtuFramer, 5021))]
    await asyncio.gather(*(server.serve_forever() for server in servers))


if __name__ == "__main__":
    asyncio.run(main())
