// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
using System;
using System.Text;
using Thrift.Transport;

namespace Thrift.Protocol
{
  /// <summary>
  /// Thrift's binary encoding: big-endian integers, length-prefixed UTF-8 strings, and the strict
  /// message header (version word holding the message type, name, sequence id).
  /// </summary>
  public class TBinaryProtocol : TProtocol
  {
    protected const uint VERSION_MASK = 0xffff0000;
    protected const uint VERSION_1 = 0x80010000;

    private readonly byte[] buf = new byte[8];

    public TBinaryProtocol(TTransport trans) : base(trans)
    {
    }

    public override void WriteMessageBegin(TMessage message)
    {
      WriteI32((int)(VERSION_1 | (uint)message.Type));
      WriteString(message.Name);
      WriteI32(message.SeqID);
    }

    public override void WriteMessageEnd() { }
    public override void WriteStructBegin(TStruct struc) { }
    public override void WriteStructEnd() { }

    public override void WriteFieldBegin(TField field)
    {
      WriteByte((byte)field.Type);
      WriteI16(field.ID);
    }

    public override void WriteFieldEnd() { }

    public override void WriteFieldStop()
    {
      WriteByte((byte)TType.Stop);
    }

    public override void WriteListBegin(TList list)
    {
      WriteByte((byte)list.ElementType);
      WriteI32(list.Count);
    }

    public override void WriteListEnd() { }

    public override void WriteBool(bool b)
    {
      WriteByte(b ? (byte)1 : (byte)0);
    }

    private void WriteByte(byte b)
    {
      buf[0] = b;
      trans.Write(buf, 0, 1);
    }

    public override void WriteI16(short i16)
    {
      WriteBigEndian(i16, 2);
    }

    public override void WriteI32(int i32)
    {
      WriteBigEndian(i32, 4);
    }

    public override void WriteI64(long i64)
    {
      WriteBigEndian(i64, 8);
    }

    public override void WriteDouble(double d)
    {
      WriteI64(BitConverter.DoubleToInt64Bits(d));
    }

    public override void WriteString(string s)
    {
      WriteBinary(Encoding.UTF8.GetBytes(s));
    }

    public override void WriteBinary(byte[] b)
    {
      WriteI32(b.Length);
      trans.Write(b, 0, b.Length);
    }

    private void WriteBigEndian(long value, int size)
    {
      for (int i = 0; i < size; i++)
        buf[i] = (byte)(value >> (8 * (size - 1 - i)));
      trans.Write(buf, 0, size);
    }

    public override TMessage ReadMessageBegin()
    {
      int size = ReadI32();
      // Only the strict versioned header is read. A non-negative first word, the older unversioned
      // form that Apache Thrift's TBinaryProtocol accepts unless strict reading is on, throws
      // BAD_VERSION here.
      if (size >= 0 || ((uint)size & VERSION_MASK) != VERSION_1)
        throw new TProtocolException(TProtocolException.BAD_VERSION, "Bad version in ReadMessageBegin: " + size);
      TMessage message = new TMessage();
      message.Type = (TMessageType)(size & 0x000000ff);
      message.Name = ReadString();
      message.SeqID = ReadI32();
      return message;
    }

    public override void ReadMessageEnd() { }

    public override TStruct ReadStructBegin()
    {
      return new TStruct();
    }

    public override void ReadStructEnd() { }

    public override TField ReadFieldBegin()
    {
      TField field = new TField();
      field.Type = (TType)ReadByte();
      if (field.Type != TType.Stop)
        field.ID = ReadI16();
      return field;
    }

    public override void ReadFieldEnd() { }

    public override TList ReadListBegin()
    {
      TList list = new TList();
      list.ElementType = (TType)ReadByte();
      list.Count = ReadSize();
      return list;
    }

    public override void ReadListEnd() { }

    public override bool ReadBool()
    {
      return ReadByte() == 1;
    }

    private byte ReadByte()
    {
      trans.ReadAll(buf, 0, 1);
      return buf[0];
    }

    public override short ReadI16()
    {
      return (short)ReadBigEndian(2);
    }

    public override int ReadI32()
    {
      return (int)ReadBigEndian(4);
    }

    public override long ReadI64()
    {
      return ReadBigEndian(8);
    }

    public override double ReadDouble()
    {
      return BitConverter.Int64BitsToDouble(ReadI64());
    }

    public override string ReadString()
    {
      byte[] b = ReadBinary();
      return Encoding.UTF8.GetString(b, 0, b.Length);
    }

    public override byte[] ReadBinary()
    {
      byte[] b = new byte[ReadSize()];
      trans.ReadAll(b, 0, b.Length);
      return b;
    }

    private int ReadSize()
    {
      int size = ReadI32();
      if (size < 0)
        throw new TProtocolException(TProtocolException.NEGATIVE_SIZE, "Negative length: " + size);
      return size;
    }

    private long ReadBigEndian(int size)
    {
      trans.ReadAll(buf, 0, size);
      long value = 0;
      for (int i = 0; i < size; i++)
        value = (value << 8) | buf[i];
      // Sign-extend the shorter sizes.
      int shift = 64 - 8 * size;
      return (value << shift) >> shift;
    }
  }
}
