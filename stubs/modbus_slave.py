"""Stand-in for the generator synchronising module: a Modbus RTU slave on a serial line.

Run with /usr/bin/python3 (Debian's python3-pymodbus):
    modbus_slave.py PORT BAUD [REG=VALUE ...]
It serves holding registers 0 to 9999 and coils 0 to 9999 on PORT (8 data bits, no parity,
2 stop bits), all 0 but for the REG=VALUE seeds, answers every unit address (0 included) and
prints each register or coil write it receives.
"""
import sys

from pymodbus.datastore import (ModbusSequentialDataBlock, ModbusServerContext,
                                ModbusSlaveContext)
from pymodbus.server import StartSerialServer
from pymodbus.transaction import ModbusRtuFramer


class Registers(ModbusSequentialDataBlock):
    def __init__(self, kind, values):
        super().__init__(0, values)
        self.kind = kind

    def setValues(self, address, values):
        super().setValues(address, values)
        for i, value in enumerate(values if isinstance(values, list) else [values]):
            print(f"write {self.kind} {address + i} = {int(value)}", flush=True)


def main():
    port, baud = sys.argv[1], int(sys.argv[2])
    registers = [0] * 10000
    for seed in sys.argv[3:]:
        reg, value = seed.split("=")
        registers[int(reg)] = int(value)
    slave = ModbusSlaveContext(hr=Registers("register", registers),
                               co=Registers("coil", [0] * 10000), zero_mode=True)
    context = ModbusServerContext(slaves=slave, single=True)
    print(f"module stand-in on {port} at {baud}", flush=True)
    StartSerialServer(context=context, framer=ModbusRtuFramer, port=port, baudrate=baud,
                      bytesize=8, parity="N", stopbits=2)


main()
