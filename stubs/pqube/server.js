// Stand-in for the PQube power-quality meter: a Modbus TCP server on modbus-serial's ServerTCP.
// It serves the holding registers of a JSON file and stores the writes it allows.
//   node server.js <registers.json> [port]
// The file holds:
//   readable  [[first, last], ...]  address ranges a read may touch (unset registers read 0)
//   writable  [address, ...]        registers a write (function 6 or 16) may change
//   registers {address: value}      16-bit values
//   floats    {address: value or [values]}  32-bit floats, high word first; a list fills
//                                   consecutive floats
//   text      {address: "ABCD"}     ASCII, two characters a register
// Any other address is answered with Modbus exception 2 (illegal data address).
const fs = require("fs");
const ModbusRTU = require("modbus-serial");

const file = JSON.parse(fs.readFileSync(process.argv[2], "utf8"));
const port = parseInt(process.argv[3] || "502", 10);
const memory = new Map();

for (const [address, value] of Object.entries(file.registers || {})) {
    memory.set(Number(address), value & 0xffff);
}
for (const [address, value] of Object.entries(file.floats || {})) {
    [].concat(value).forEach((v, i) => {
        const bytes = Buffer.alloc(4);
        bytes.writeFloatBE(v);
        memory.set(Number(address) + 2 * i, bytes.readUInt16BE(0));
        memory.set(Number(address) + 2 * i + 1, bytes.readUInt16BE(2));
    });
}
for (const [address, value] of Object.entries(file.text || {})) {
    const bytes = Buffer.from(value.padEnd(value.length + (value.length % 2), "\0"), "ascii");
    for (let i = 0; i < bytes.length; i += 2) memory.set(Number(address) + i / 2, bytes.readUInt16BE(i));
}

const illegal = (address) => ({ modbusErrorCode: 0x02, msg: "Illegal data address " + address });
const readable = (address) => (file.readable || []).some(([first, last]) => address >= first && address <= last);

const vector = {
    getHoldingRegister: (address, unitID, callback) => {
        if (!readable(address)) return callback(illegal(address));
        callback(null, memory.get(address) || 0);
    },
    setRegister: (address, value, unitID, callback) => {
        if (!(file.writable || []).includes(address)) {
            console.log("refused write " + address + " = " + value);
            return callback(illegal(address));
        }
        memory.set(address, value);
        console.log("write " + address + " = " + value);
        callback();
    }
};

const server = new ModbusRTU.ServerTCP(vector, { host: "127.0.0.1", port: port, unitID: 255 });
server.on("initialized", () => console.log("PQube stand-in listening on 127.0.0.1:" + port));
server.on("serverError", (err) => { console.error(err.message); process.exit(1); });
