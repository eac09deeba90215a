public partial class BTRF03ServiceSL {
    public partial class ORD00_KeepOrCancelOrderLine_V0_args : Thrift.Protocol.TBase, Thrift.Protocol.TAbstractBase {
        /// <summary>
        /// Flags recording which optional string fields were assigned. Write and ToString emit
        /// pRequestSource or pAction only when the flag is true and the value is non-null, so a
        /// field assigned null is still left out.
        /// </summary>
        [System.Serializable]
        public struct Isset {
            public bool pRequestSource;
            public bool pAction;
        }
        /// <summary>
        /// Writes the arguments as one struct: the two optional strings under IDs 3 and 4 when
        /// present, then the struct under ID 5 with no condition, then the stop marker.
        /// PTORDLINHDStruct must be non-null before this is called, since its Write is invoked
        /// directly.
        /// </summary>
        public void Write(Thrift.Protocol.TProtocol oprot) {
            // The depth counter is raised before anything is written and lowered in the finally
            // block. This lets the protocol bound nesting depth, and the counter is restored even
            // when a nested Write throws.
            oprot.IncrementRecursionDepth();
            try {
                var struc = new Thrift.Protocol.TStruct("ORD00_KeepOrCancelOrderLine_V0_args");
                oprot.WriteStructBegin(struc);
                // One TField instance is reused for every field. Name, Type and ID are overwritten
                // before each WriteFieldBegin, so all three must be set together before that call.
                var field = new Thrift.Protocol.TField();
                // Both the null check and the isset flag must hold. For example, assigning "x" to
                // PRequestSource writes field 3, while leaving it unassigned or assigning null
                // writes nothing for ID 3.
                if (((PRequestSource != null))) {
                    if (((this.__isset.pRequestSource))) {
                        field.Name = "pRequestSource";
                        field.Type = Thrift.Protocol.TType.String;
                        field.ID = 3;
                        oprot.WriteFieldBegin(field);
                        oprot.WriteString(PRequestSource);
                        oprot.WriteFieldEnd();
                    }
                }
                if (((PAction != null))) {
                    if (((this.__isset.pAction))) {
                        field.Name = "pAction";
                        field.Type = Thrift.Protocol.TType.String;
                        field.ID = 4;
                        oprot.WriteFieldBegin(field);
                        oprot.WriteString(PAction);
                        oprot.WriteFieldEnd();
                    }
                }
                // Written with no flag or null check, so every serialized instance carries field
                // 5.
                field.Name = "pTORDLINHDStruct";
                field.Type = Thrift.Protocol.TType.Struct;
                field.ID = 5;
                oprot.WriteFieldBegin(field);
                this.PTORDLINHDStruct.Write(oprot);
                oprot.WriteFieldEnd();
                // The stop marker ends the field list. A reader loops over ReadFieldBegin until it
                // sees TType.Stop, as the Read methods in this file do.
                oprot.WriteFieldStop();
                oprot.WriteStructEnd();
            }
            finally {
                oprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// Builds a debug string listing fields in ID order. Optional strings appear only when
        /// flagged and non-null; the struct entry always appears and is printed as &lt;null&gt;
        /// when unassigned.
        /// </summary>
        public override string ToString() {
            var __sb = new System.Text.StringBuilder("ORD00_KeepOrCancelOrderLine_V0_args(");
            // __first tracks whether any entry has been appended, so separators go only between
            // entries. With only PAction set to "a", the text starts
            // "ORD00_KeepOrCancelOrderLine_V0_args(PAction: a, PTORDLINHDStruct: ".
            bool __first = true;
            if (((PRequestSource != null))) {
                if (((this.__isset.pRequestSource))) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("PRequestSource: ");
                    __sb.Append(this.PRequestSource);
                }
            }
            if (((PAction != null))) {
                if (((this.__isset.pAction))) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("PAction: ");
                    __sb.Append(this.PAction);
                }
            }
            // The struct entry always follows, so a separator is needed whenever either optional
            // string was printed before it.
            if (!__first) {
                __sb.Append(", ");
            }
            __sb.Append("PTORDLINHDStruct: ");
            __sb.Append(((this.PTORDLINHDStruct == null) ? "<null>" : this.PTORDLINHDStruct.ToString()));
            __sb.Append(")");
            return __sb.ToString();
        }
    }
    /// <summary>
    /// Result envelope for ORD00_KeepOrCancelOrderLine_V0. Field 0 carries a TGLBReturnStruct and
    /// field 1 an EvoException, and Write emits at most one of them.
    /// </summary>
    [System.Serializable]
    public class ORD00_KeepOrCancelOrderLine_V0_result : Thrift.Protocol.TBase, Thrift.Protocol.TAbstractBase {
        private TGLBReturnStruct _success;
        private EvoException _error;
        /// <summary>
        /// The setter marks __isset.success even when assigned null, so the flag reports assignment
        /// rather than presence. Because of this, Write and ToString test both the flag and the
        /// value.
        /// </summary>
        public TGLBReturnStruct Success {
            get {
                return this._success;
            }
            set {
                this.__isset.success = true;
                this._success = value;
            }
        }
        public EvoException Error {
            get {
                return this._error;
            }
            set {
                this.__isset.error = true;
                this._error = value;
            }
        }
        
        /// <summary>
        /// Flags set by the Success and Error setters, including when Read fills those properties
        /// from the stream.
        /// </summary>
        [System.Serializable]
        public struct Isset {
            public bool success;
            public bool error;
        }
        public BTRF03ServiceSL.ORD00_KeepOrCancelOrderLine_V0_result.Isset __isset;
        
        public ORD00_KeepOrCancelOrderLine_V0_result() {
        }
        /// <summary>
        /// Reads fields until the stop marker. A Struct under ID 0 fills Success and a Struct under
        /// ID 1 fills Error; any other ID, or a known ID with another type, is skipped. No field is
        /// required, so an empty struct reads without error and leaves both properties null with
        /// both flags false.
        /// </summary>
        public void Read(Thrift.Protocol.TProtocol iprot) {
            iprot.IncrementRecursionDepth();
            try {
                Thrift.Protocol.TField field;
                iprot.ReadStructBegin();
                while (true) {
                    field = iprot.ReadFieldBegin();
                    // Stop ends the struct; the loop exits before ReadFieldEnd, so no field end is
                    // read for the stop marker.
                    if ((field.Type == Thrift.Protocol.TType.Stop)) {
                        break;
                    }
                    switch (field.ID) {
                        case 0:
                            if ((field.Type == Thrift.Protocol.TType.Struct)) {
                                // A new instance is created for each occurrence, so if ID 0
                                // appears twice the later value replaces the earlier one.
                                this.Success = new TGLBReturnStruct();
                                this.Success.Read(iprot);
                            }
                            else {
                                // Skip consumes a value of the given type, nested values included,
                                // so the next ReadFieldBegin starts at the following field.
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 1:
                            if ((field.Type == Thrift.Protocol.TType.Struct)) {
                                this.Error = new EvoException();
                                this.Error.Read(iprot);
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        default:
                            Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            break;
                    }
                    // Called after every field, skipped ones included, so each ReadFieldBegin is
                    // paired with a ReadFieldEnd.
                    iprot.ReadFieldEnd();
                }
                iprot.ReadStructEnd();
            }
            finally {
                iprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// Success takes precedence: when __isset.success is true, Error is never written even if
        /// it is also set. When the success flag is true but Success is null, neither field is
        /// written and the struct holds only the stop marker.
        /// </summary>
        public void Write(Thrift.Protocol.TProtocol oprot) {
            oprot.IncrementRecursionDepth();
            try {
                var struc = new Thrift.Protocol.TStruct("ORD00_KeepOrCancelOrderLine_V0_result");
                oprot.WriteStructBegin(struc);
                var field = new Thrift.Protocol.TField();
                if (this.__isset.success) {
                    if (((this.Success != null))) {
                        field.Name = "Success";
                        field.Type = Thrift.Protocol.TType.Struct;
                        field.ID = 0;
                        oprot.WriteFieldBegin(field);
                        this.Success.Write(oprot);
                        oprot.WriteFieldEnd();
                    }
                }
                else if (this.__isset.error) {
                    if (((this.Error != null))) {
                        field.Name = "Error";
                        field.Type = Thrift.Protocol.TType.Struct;
                        field.ID = 1;
                        oprot.WriteFieldBegin(field);
                        this.Error.Write(oprot);
                        oprot.WriteFieldEnd();
                    }
                }
                oprot.WriteFieldStop();
                oprot.WriteStructEnd();
            }
            finally {
                oprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// Lists each of Success and Error that is flagged and non-null. Unlike Write, it shows
        /// both when both were assigned, giving "ORD00_KeepOrCancelOrderLine_V0_result(Success:
        /// ..., Error: ...)".
        /// </summary>
        public override string ToString() {
            var __sb = new System.Text.StringBuilder("ORD00_KeepOrCancelOrderLine_V0_result(");
            bool __first = true;
            if (((this.Success != null))) {
                if (this.__isset.success) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("Success: ");
                    __sb.Append(((this.Success == null) ? "<null>" : this.Success.ToString()));
                }
            }
            if (((this.Error != null))) {
                if (this.__isset.error) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("Error: ");
                    __sb.Append(((this.Error == null) ? "<null>" : this.Error.ToString()));
                }
            }
            __sb.Append(")");
            return __sb.ToString();
        }
    }
    /// <summary>
    /// Arguments for ORD00_SendOrder_V3: an optional request-source string under ID 3 and a
    /// required order struct under ID 4.
    /// </summary>
    [System.Serializable]
    public class ORD00_SendOrder_V3_args : Thrift.Protocol.TBase, Thrift.Protocol.TAbstractBase {
        /// <summary>
        /// Backing field for PRequestSource. Assignments go through the property so that each one
        /// also sets __isset.pRequestSource.
        /// </summary>
        private string _pRequestSource;
        [System.Serializable]
        public struct Isset {
            public bool pRequestSource;
        }
        public BTRF03ServiceSL.ORD00_SendOrder_V3_args.Isset __isset;
        public string PRequestSource {
            get {
                return _pRequestSource;
            }
            set {
                __isset.pRequestSource = true;
                _pRequestSource = value;
            }
        }
        /// <summary>
        /// Auto-property with no isset flag. Its presence is enforced by Read, which throws when ID
        /// 4 is absent, and Write always writes it.
        /// </summary>
        public TORD_ExternalOrdersStruct_V3 PTORDORDERStruct { get; set; }
        public ORD00_SendOrder_V3_args() {
        }
        /// <summary>
        /// Takes only the required struct. PRequestSource stays unset with its flag false, so Write
        /// omits field 3 until it is assigned.
        /// </summary>
        public ORD00_SendOrder_V3_args(TORD_ExternalOrdersStruct_V3 pTORDORDERStruct) : 
                this() {
            this.PTORDORDERStruct = pTORDORDERStruct;
        }
        /// <summary>
        /// Reads until the stop marker, storing a String under ID 3 and a Struct under ID 4 and
        /// skipping anything else. The required-field check runs after ReadStructEnd, so the whole
        /// struct is consumed before the exception is thrown.
        /// </summary>
        public void Read(Thrift.Protocol.TProtocol iprot) {
            iprot.IncrementRecursionDepth();
            try {
                // Kept as a local because the order struct has no isset entry. A field 4 of the
                // wrong type is skipped and leaves this false.
                bool isset_pTORDORDERStruct = false;
                Thrift.Protocol.TField field;
                iprot.ReadStructBegin();
                while (true) {
                    field = iprot.ReadFieldBegin();
                    if ((field.Type == Thrift.Protocol.TType.Stop)) {
                        break;
                    }
                    switch (field.ID) {
                        case 3:
                            if ((field.Type == Thrift.Protocol.TType.String)) {
                                this.PRequestSource = iprot.ReadString();
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 4:
                            if ((field.Type == Thrift.Protocol.TType.Struct)) {
                                // A fresh instance is created and filled from the stream,
                                // replacing any struct assigned earlier.
                                this.PTORDORDERStruct = new TORD_ExternalOrdersStruct_V3();
                                this.PTORDORDERStruct.Read(iprot);
                                isset_pTORDORDERStruct = true;
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        default:
                            Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            break;
                    }
                    iprot.ReadFieldEnd();
                }
                iprot.ReadStructEnd();
                // A missing or mistyped field 4 fails the read with INVALID_DATA. The finally
                // block still lowers the recursion depth.
                if ((!isset_pTORDORDERStruct)) {
                    throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
                }
            }
            finally {
                iprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// Writes field 3 only when it is assigned and non-null, then field 4 with no condition.
        /// PTORDORDERStruct must be non-null, because its Write is called directly.
        /// </summary>
        public void Write(Thrift.Protocol.TProtocol oprot) {
            oprot.IncrementRecursionDepth();
            try {
                var struc = new Thrift.Protocol.TStruct("ORD00_SendOrder_V3_args");
                oprot.WriteStructBegin(struc);
                var field = new Thrift.Protocol.TField();
                if (((PRequestSource != null))) {
                    if (((this.__isset.pRequestSource))) {
                        field.Name = "pRequestSource";
                        field.Type = Thrift.Protocol.TType.String;
                        field.ID = 3;
                        oprot.WriteFieldBegin(field);
                        oprot.WriteString(PRequestSource);
                        oprot.WriteFieldEnd();
                    }
                }
                field.Name = "pTORDORDERStruct";
                field.Type = Thrift.Protocol.TType.Struct;
                field.ID = 4;
                oprot.WriteFieldBegin(field);
                this.PTORDORDERStruct.Write(oprot);
                oprot.WriteFieldEnd();
                oprot.WriteFieldStop();
                oprot.WriteStructEnd();
            }
            finally {
                oprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// Prints PRequestSource when flagged and non-null, then the order struct, shown as
        /// &lt;null&gt; when unassigned.
        /// </summary>
        public override string ToString() {
            var __sb = new System.Text.StringBuilder("ORD00_SendOrder_V3_args(");
            bool __first = true;
            if (((PRequestSource != null))) {
                if (((this.__isset.pRequestSource))) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("PRequestSource: ");
                    __sb.Append(this.PRequestSource);
                }
            }
            if (!__first) {
                __sb.Append(", ");
            }
            __sb.Append("PTORDORDERStruct: ");
            __sb.Append(((this.PTORDORDERStruct == null) ? "<null>" : this.PTORDORDERStruct.ToString()));
            __sb.Append(")");
            return __sb.ToString();
        }
    }
    /// <summary>
    /// Result envelope for ORD00_SendOrder_V3. Its success value under ID 0 has the same type as
    /// the request's order argument, and field 1 carries an EvoException.
    /// </summary>
    [System.Serializable]
    public class ORD00_SendOrder_V3_result : Thrift.Protocol.TBase, Thrift.Protocol.TAbstractBase {
        private TORD_ExternalOrdersStruct_V3 _success;
        private EvoException _error;
        public TORD_ExternalOrdersStruct_V3 Success {
            get {
                return this._success;
            }
            set {
                this.__isset.success = true;
                this._success = value;
            }
        }
        public EvoException Error {
            get {
                return this._error;
            }
            set {
                this.__isset.error = true;
                this._error = value;
            }
        }
        
        [System.Serializable]
        public struct Isset {
            public bool success;
            public bool error;
        }
        public BTRF03ServiceSL.ORD00_SendOrder_V3_result.Isset __isset;
        
        public ORD00_SendOrder_V3_result() {
        }
        /// <summary>
        /// ID 0 fills Success and ID 1 fills Error when their type is Struct. Mismatched types and
        /// unknown IDs are skipped, and no field is required.
        /// </summary>
        public void Read(Thrift.Protocol.TProtocol iprot) {
            iprot.IncrementRecursionDepth();
            try {
                Thrift.Protocol.TField field;
                iprot.ReadStructBegin();
                while (true) {
                    field = iprot.ReadFieldBegin();
                    if ((field.Type == Thrift.Protocol.TType.Stop)) {
                        break;
                    }
                    switch (field.ID) {
                        case 0:
                            if ((field.Type == Thrift.Protocol.TType.Struct)) {
                                this.Success = new TORD_ExternalOrdersStruct_V3();
                                this.Success.Read(iprot);
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 1:
                            if ((field.Type == Thrift.Protocol.TType.Struct)) {
                                this.Error = new EvoException();
                                this.Error.Read(iprot);
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        default:
                            Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            break;
                    }
                    iprot.ReadFieldEnd();
                }
                iprot.ReadStructEnd();
            }
            finally {
                iprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// With both flags set, only field 0 is written. With only the error flag set and Error
        /// non-null, field 1 is written.
        /// </summary>
        public void Write(Thrift.Protocol.TProtocol oprot) {
            oprot.IncrementRecursionDepth();
            try {
                var struc = new Thrift.Protocol.TStruct("ORD00_SendOrder_V3_result");
                oprot.WriteStructBegin(struc);
                var field = new Thrift.Protocol.TField();
                if (this.__isset.success) {
                    if (((this.Success != null))) {
                        field.Name = "Success";
                        field.Type = Thrift.Protocol.TType.Struct;
                        field.ID = 0;
                        oprot.WriteFieldBegin(field);
                        this.Success.Write(oprot);
                        oprot.WriteFieldEnd();
                    }
                }
                else if (this.__isset.error) {
                    if (((this.Error != null))) {
                        field.Name = "Error";
                        field.Type = Thrift.Protocol.TType.Struct;
                        field.ID = 1;
                        oprot.WriteFieldBegin(field);
                        this.Error.Write(oprot);
                        oprot.WriteFieldEnd();
                    }
                }
                oprot.WriteFieldStop();
                oprot.WriteStructEnd();
            }
            finally {
                oprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// Prints whichever of Success and Error are flagged and non-null, separated by commas.
        /// </summary>
        public override string ToString() {
            var __sb = new System.Text.StringBuilder("ORD00_SendOrder_V3_result(");
            bool __first = true;
            if (((this.Success != null))) {
                if (this.__isset.success) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("Success: ");
                    __sb.Append(((this.Success == null) ? "<null>" : this.Success.ToString()));
                }
            }
            if (((this.Error != null))) {
                if (this.__isset.error) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("Error: ");
                    __sb.Append(((this.Error == null) ? "<null>" : this.Error.ToString()));
                }
            }
            __sb.Append(")");
            return __sb.ToString();
        }
    }
    /// <summary>
    /// Arguments for ORD00_UpdateOrderStatus_V1: three required 64-bit values under IDs 4, 5 and 7,
    /// and two optional strings under IDs 3 and 6.
    /// </summary>
    [System.Serializable]
    public class ORD00_UpdateOrderStatus_V1_args : Thrift.Protocol.TBase, Thrift.Protocol.TAbstractBase {
        /// <summary>
        /// Only the two string fields have isset flags. The long properties are value types with no
        /// null state, so their presence is tracked only inside Read.
        /// </summary>
        private string _pRequestSource;
        private string _pSecurityCode;
        [System.Serializable]
        public struct Isset {
            public bool pRequestSource;
            public bool pSecurityCode;
        }
        public BTRF03ServiceSL.ORD00_UpdateOrderStatus_V1_args.Isset __isset;
        public string PRequestSource {
            get {
                return _pRequestSource;
            }
            set {
                __isset.pRequestSource = true;
                _pRequestSource = value;
            }
        }
        /// <summary>
        /// Defaults to 0 when never assigned. Write sends it regardless, so an unassigned value
        /// goes out as 0 rather than being omitted.
        /// </summary>
        public long PCategoryId { get; set; }
        public long POrderId { get; set; }
        public string PSecurityCode {
            get {
                return _pSecurityCode;
            }
            set {
                __isset.pSecurityCode = true;
                _pSecurityCode = value;
            }
        }
        public long PNewOrderState { get; set; }
        public ORD00_UpdateOrderStatus_V1_args() {
        }
        /// <summary>
        /// Sets the three required values. The optional strings stay unset until assigned through
        /// their properties.
        /// </summary>
        public ORD00_UpdateOrderStatus_V1_args(long pCategoryId, long pOrderId, long pNewOrderState) : 
                this() {
            this.PCategoryId = pCategoryId;
            this.POrderId = pOrderId;
            this.PNewOrderState = pNewOrderState;
        }
        /// <summary>
        /// Reads IDs 3 through 7, checking each wire type before reading. Each required long sets
        /// its local flag only when it is read as I64. After ReadStructEnd the flags are checked in
        /// the order category, order, new state, and the first missing one throws INVALID_DATA.
        /// </summary>
        public void Read(Thrift.Protocol.TProtocol iprot) {
            iprot.IncrementRecursionDepth();
            try {
                bool isset_pCategoryId = false;
                bool isset_pOrderId = false;
                bool isset_pNewOrderState = false;
                Thrift.Protocol.TField field;
                iprot.ReadStructBegin();
                while (true) {
                    field = iprot.ReadFieldBegin();
                    if ((field.Type == Thrift.Protocol.TType.Stop)) {
                        break;
                    }
                    switch (field.ID) {
                        case 3:
                            if ((field.Type == Thrift.Protocol.TType.String)) {
                                this.PRequestSource = iprot.ReadString();
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 4:
                            // A field 4 sent with a type other than I64 is skipped. PCategoryId is
                            // left unchanged and isset_pCategoryId false, so the read fails after
                            // the struct ends.
                            if ((field.Type == Thrift.Protocol.TType.I64)) {
                                this.PCategoryId = iprot.ReadI64();
                                isset_pCategoryId = true;
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 5:
                            if ((field.Type == Thrift.Protocol.TType.I64)) {
                                this.POrderId = iprot.ReadI64();
                                isset_pOrderId = true;
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 6:
                            // PSecurityCode is optional: a missing or mistyped field 6 leaves it
                            // unset and does not fail the read.
                            if ((field.Type == Thrift.Protocol.TType.String)) {
                                this.PSecurityCode = iprot.ReadString();
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 7:
                            if ((field.Type == Thrift.Protocol.TType.I64)) {
                                this.PNewOrderState = iprot.ReadI64();
                                isset_pNewOrderState = true;
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        default:
                            Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            break;
                    }
                    iprot.ReadFieldEnd();
                }
                iprot.ReadStructEnd();
                // Runs after ReadStructEnd, so the stream is already past this struct when the
                // exception propagates.
                if ((!isset_pCategoryId)) {
                    throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
                }
                if ((!isset_pOrderId)) {
                    throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
                }
                if ((!isset_pNewOrderState)) {
                    throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
                }
            }
            finally {
                iprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// Fields go out in ascending ID order: 3 (optional), 4, 5, 6 (optional), 7. The three
        /// longs are always written, and an unassigned one is written as 0.
        /// </summary>
        public void Write(Thrift.Protocol.TProtocol oprot) {
            oprot.IncrementRecursionDepth();
            try {
                var struc = new Thrift.Protocol.TStruct("ORD00_UpdateOrderStatus_V1_args");
                oprot.WriteStructBegin(struc);
                var field = new Thrift.Protocol.TField();
                if (((PRequestSource != null))) {
                    if (((this.__isset.pRequestSource))) {
                        field.Name = "pRequestSource";
                        field.Type = Thrift.Protocol.TType.String;
                        field.ID = 3;
                        oprot.WriteFieldBegin(field);
                        oprot.WriteString(PRequestSource);
                        oprot.WriteFieldEnd();
                    }
                }
                field.Name = "pCategoryId";
                field.Type = Thrift.Protocol.TType.I64;
                field.ID = 4;
                oprot.WriteFieldBegin(field);
                oprot.WriteI64(this.PCategoryId);
                oprot.WriteFieldEnd();
                field.Name = "pOrderId";
                field.Type = Thrift.Protocol.TType.I64;
                field.ID = 5;
                oprot.WriteFieldBegin(field);
                oprot.WriteI64(this.POrderId);
                oprot.WriteFieldEnd();
                // Same rule as PRequestSource: written only when the property was assigned and the
                // value is non-null.
                if (((PSecurityCode != null))) {
                    if (((this.__isset.pSecurityCode))) {
                        field.Name = "pSecurityCode";
                        field.Type = Thrift.Protocol.TType.String;
                        field.ID = 6;
                        oprot.WriteFieldBegin(field);
                        oprot.WriteString(PSecurityCode);
                        oprot.WriteFieldEnd();
                    }
                }
                field.Name = "pNewOrderState";
                field.Type = Thrift.Protocol.TType.I64;
                field.ID = 7;
                oprot.WriteFieldBegin(field);
                oprot.WriteI64(this.PNewOrderState);
                oprot.WriteFieldEnd();
                oprot.WriteFieldStop();
                oprot.WriteStructEnd();
            }
            finally {
                oprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// PCategoryId, POrderId and PNewOrderState always appear in the output. With only the
        /// constructor values 1, 2 and 3, the result is
        /// "ORD00_UpdateOrderStatus_V1_args(PCategoryId: 1, POrderId: 2, PNewOrderState: 3)".
        /// </summary>
        public override string ToString() {
            var __sb = new System.Text.StringBuilder("ORD00_UpdateOrderStatus_V1_args(");
            bool __first = true;
            if (((PRequestSource != null))) {
                if (((this.__isset.pRequestSource))) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("PRequestSource: ");
                    __sb.Append(this.PRequestSource);
                }
            }
            // This separator is needed only after the PRequestSource entry. Every later entry
            // carries its own leading ", ", because PCategoryId is always printed before them.
            if (!__first) {
                __sb.Append(", ");
            }
            __sb.Append("PCategoryId: ");
            __sb.Append(this.PCategoryId);
            __sb.Append(", POrderId: ");
            __sb.Append(this.POrderId);
            if (((PSecurityCode != null))) {
                if (((this.__isset.pSecurityCode))) {
                    __sb.Append(", PSecurityCode: ");
                    __sb.Append(this.PSecurityCode);
                }
            }
            __sb.Append(", PNewOrderState: ");
            __sb.Append(this.PNewOrderState);
            __sb.Append(")");
            return __sb.ToString();
        }
    }
    /// <summary>
    /// Result envelope for ORD00_UpdateOrderStatus_V1, with a TGLBReturnStruct under ID 0 and an
    /// EvoException under ID 1.
    /// </summary>
    [System.Serializable]
    public class ORD00_UpdateOrderStatus_V1_result : Thrift.Protocol.TBase, Thrift.Protocol.TAbstractBase {
        private TGLBReturnStruct _success;
        private EvoException _error;
        public TGLBReturnStruct Success {
            get {
                return this._success;
            }
            set {
                this.__isset.success = true;
                this._success = value;
            }
        }
        public EvoException Error {
            get {
                return this._error;
            }
            set {
                this.__isset.error = true;
                this._error = value;
            }
        }
        
        [System.Serializable]
        public struct Isset {
            public bool success;
            public bool error;
        }
        public BTRF03ServiceSL.ORD00_UpdateOrderStatus_V1_result.Isset __isset;
        
        public ORD00_UpdateOrderStatus_V1_result() {
        }
        /// <summary>
        /// No field is required. A reply carrying neither field leaves Success and Error null and
        /// both flags false.
        /// </summary>
        public void Read(Thrift.Protocol.TProtocol iprot) {
            iprot.IncrementRecursionDepth();
            try {
                Thrift.Protocol.TField field;
                iprot.ReadStructBegin();
                while (true) {
                    field = iprot.ReadFieldBegin();
                    if ((field.Type == Thrift.Protocol.TType.Stop)) {
                        break;
                    }
                    switch (field.ID) {
                        case 0:
                            if ((field.Type == Thrift.Protocol.TType.Struct)) {
                                this.Success = new TGLBReturnStruct();
                                this.Success.Read(iprot);
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 1:
                            if ((field.Type == Thrift.Protocol.TType.Struct)) {
                                this.Error = new EvoException();
                                this.Error.Read(iprot);
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        default:
                            Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            break;
                    }
                    iprot.ReadFieldEnd();
                }
                iprot.ReadStructEnd();
            }
            finally {
                iprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// Success has precedence over Error. If the success flag is set but Success is null, both
        /// fields are suppressed.
        /// </summary>
        public void Write(Thrift.Protocol.TProtocol oprot) {
            oprot.IncrementRecursionDepth();
            try {
                var struc = new Thrift.Protocol.TStruct("ORD00_UpdateOrderStatus_V1_result");
                oprot.WriteStructBegin(struc);
                var field = new Thrift.Protocol.TField();
                if (this.__isset.success) {
                    if (((this.Success != null))) {
                        field.Name = "Success";
                        field.Type = Thrift.Protocol.TType.Struct;
                        field.ID = 0;
                        oprot.WriteFieldBegin(field);
                        this.Success.Write(oprot);
                        oprot.WriteFieldEnd();
                    }
                }
                else if (this.__isset.error) {
                    if (((this.Error != null))) {
                        field.Name = "Error";
                        field.Type = Thrift.Protocol.TType.Struct;
                        field.ID = 1;
                        oprot.WriteFieldBegin(field);
                        this.Error.Write(oprot);
                        oprot.WriteFieldEnd();
                    }
                }
                oprot.WriteFieldStop();
                oprot.WriteStructEnd();
            }
            finally {
                oprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// Prints each of Success and Error that is flagged and non-null, separated by commas.
        /// </summary>
        public override string ToString() {
            var __sb = new System.Text.StringBuilder("ORD00_UpdateOrderStatus_V1_result(");
            bool __first = true;
            if (((this.Success != null))) {
                if (this.__isset.success) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("Success: ");
                    __sb.Append(((this.Success == null) ? "<null>" : this.Success.ToString()));
                }
            }
            if (((this.Error != null))) {
                if (this.__isset.error) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("Error: ");
                    __sb.Append(((this.Error == null) ? "<null>" : this.Error.ToString()));
                }
            }
            __sb.Append(")");
            return __sb.ToString();
        }
    }
    /// <summary>
    /// Arguments for ORD00_UpdateOrderPropertyValues_V0: an optional request source under ID 3,
    /// required category and order values under IDs 4 and 5, and a required collection struct under
    /// ID 6.
    /// </summary>
    [System.Serializable]
    public class ORD00_UpdateOrderPropertyValues_V0_args : Thrift.Protocol.TBase, Thrift.Protocol.TAbstractBase {
        private string _pRequestSource;
        [System.Serializable]
        public struct Isset {
            public bool pRequestSource;
        }
        public BTRF03ServiceSL.ORD00_UpdateOrderPropertyValues_V0_args.Isset __isset;
        public string PRequestSource {
            get {
                return _pRequestSource;
            }
            set {
                __isset.pRequestSource = true;
                _pRequestSource = value;
            }
        }
        public long PCategoryId { get; set; }
        public long POrderId { get; set; }
        /// <summary>
        /// Auto-property with no isset flag. Read requires it, and Write calls its Write directly,
        /// so it must be non-null before writing.
        /// </summary>
        public TPRPPRPVAStructColl PTPRPPRPVAStructColl { get; set; }
        public ORD00_UpdateOrderPropertyValues_V0_args() {
        }
        /// <summary>
        /// Sets all three required fields. PRequestSource remains unset.
        /// </summary>
        public ORD00_UpdateOrderPropertyValues_V0_args(long pCategoryId, long pOrderId, TPRPPRPVAStructColl pTPRPPRPVAStructColl) : 
                this() {
            this.PCategoryId = pCategoryId;
            this.POrderId = pOrderId;
            this.PTPRPPRPVAStructColl = pTPRPPRPVAStructColl;
        }
        /// <summary>
        /// Known IDs with the expected type are stored and all others skipped. After ReadStructEnd
        /// the three required flags are checked in ID order, and the first missing one throws
        /// INVALID_DATA.
        /// </summary>
        public void Read(Thrift.Protocol.TProtocol iprot) {
            iprot.IncrementRecursionDepth();
            try {
                bool isset_pCategoryId = false;
                bool isset_pOrderId = false;
                bool isset_pTPRPPRPVAStructColl = false;
                Thrift.Protocol.TField field;
                iprot.ReadStructBegin();
                while (true) {
                    field = iprot.ReadFieldBegin();
                    if ((field.Type == Thrift.Protocol.TType.Stop)) {
                        break;
                    }
                    switch (field.ID) {
                        case 3:
                            if ((field.Type == Thrift.Protocol.TType.String)) {
                                this.PRequestSource = iprot.ReadString();
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 4:
                            if ((field.Type == Thrift.Protocol.TType.I64)) {
                                this.PCategoryId = iprot.ReadI64();
                                isset_pCategoryId = true;
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 5:
                            if ((field.Type == Thrift.Protocol.TType.I64)) {
                                this.POrderId = iprot.ReadI64();
                                isset_pOrderId = true;
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 6:
                            if ((field.Type == Thrift.Protocol.TType.Struct)) {
                                // A fresh collection is created and filled from the stream,
                                // replacing whatever was assigned before.
                                this.PTPRPPRPVAStructColl = new TPRPPRPVAStructColl();
                                this.PTPRPPRPVAStructColl.Read(iprot);
                                isset_pTPRPPRPVAStructColl = true;
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        default:
                            Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            break;
                    }
                    iprot.ReadFieldEnd();
                }
                iprot.ReadStructEnd();
                if ((!isset_pCategoryId)) {
                    throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
                }
                if ((!isset_pOrderId)) {
                    throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
                }
                // A missing collection is reported only after both long fields pass their checks.
                // With none of the three present, the exception comes from the category check.
                if ((!isset_pTPRPPRPVAStructColl)) {
                    throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
                }
            }
            finally {
                iprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// Writes field 3 when it is set and non-null, then fields 4, 5 and 6 with no condition.
        /// </summary>
        public void Write(Thrift.Protocol.TProtocol oprot) {
            oprot.IncrementRecursionDepth();
            try {
                var struc = new Thrift.Protocol.TStruct("ORD00_UpdateOrderPropertyValues_V0_args");
                oprot.WriteStructBegin(struc);
                var field = new Thrift.Protocol.TField();
                if (((PRequestSource != null))) {
                    if (((this.__isset.pRequestSource))) {
                        field.Name = "pRequestSource";
                        field.Type = Thrift.Protocol.TType.String;
                        field.ID = 3;
                        oprot.WriteFieldBegin(field);
                        oprot.WriteString(PRequestSource);
                        oprot.WriteFieldEnd();
                    }
                }
                field.Name = "pCategoryId";
                field.Type = Thrift.Protocol.TType.I64;
                field.ID = 4;
                oprot.WriteFieldBegin(field);
                oprot.WriteI64(this.PCategoryId);
                oprot.WriteFieldEnd();
                field.Name = "pOrderId";
                field.Type = Thrift.Protocol.TType.I64;
                field.ID = 5;
                oprot.WriteFieldBegin(field);
                oprot.WriteI64(this.POrderId);
                oprot.WriteFieldEnd();
                field.Name = "pTPRPPRPVAStructColl";
                field.Type = Thrift.Protocol.TType.Struct;
                field.ID = 6;
                oprot.WriteFieldBegin(field);
                this.PTPRPPRPVAStructColl.Write(oprot);
                oprot.WriteFieldEnd();
                oprot.WriteFieldStop();
                oprot.WriteStructEnd();
            }
            finally {
                oprot.DecrementRecursionDepth();
            }
        }
        /// <summary>
        /// The category and order values are always printed. The collection prints as &lt;null&gt;
        /// when unassigned.
        /// </summary>
        public override string ToString() {
            var __sb = new System.Text.StringBuilder("ORD00_UpdateOrderPropertyValues_V0_args(");
            bool __first = true;
            if (((PRequestSource != null))) {
                if (((this.__isset.pRequestSource))) {
                    if (!__first) {
                        __sb.Append(", ");
                    }
                    __first = false;
                    __sb.Append("PRequestSource: ");
                    __sb.Append(this.PRequestSource);
                }
            }
            // Separator after PRequestSource; later entries carry their own leading ", ".
            if (!__first) {
                __sb.Append(", ");
            }
            __sb.Append("PCategoryId: ");
            __sb.Append(this.PCategoryId);
            __sb.Append(", POrderId: ");
            __sb.Append(this.POrderId);
            __sb.Append(", PTPRPPRPVAStructColl: ");
            __sb.Append(((this.PTPRPPRPVAStructColl == null) ? "<null>" : this.PTPRPPRPVAStructColl.ToString()));
            __sb.Append(")");
            return __sb.ToString();
        }
    }
    [System.Serializable]
    public partial class ORD00_UpdateOrderPropertyValues_V0_result : Thrift.Protocol.TBase, Thrift.Protocol.TAbstractBase {
        /// <summary>
        /// Backing fields for Success and Error. They are assigned through the properties so that
        /// __isset stays in step.
        /// </summary>
        private TGLBReturnStruct _success;
        private EvoException _error;
        public TGLBReturnStruct Success {
            get {
                return this._success;
            }
            set {
                this.__isset.success = true;
                this._success = value;
            }
        }
        public EvoException Error {
            get {
                return this._error;
            }
            set {
                this.__isset.error = true;
                this._error = value;
            }
        }
        
        /// <summary>
        /// Flags updated by the Success and Error setters. Read sets them by assigning through
        /// those properties.
        /// </summary>
        public BTRF03ServiceSL.ORD00_UpdateOrderPropertyValues_V0_result.Isset __isset;
        
        public ORD00_UpdateOrderPropertyValues_V0_result() {
        }
        /// <summary>
        /// A Struct under ID 0 is read into Success and one under ID 1 into Error. Anything else is
        /// skipped, and no field is required.
        /// </summary>
        public void Read(Thrift.Protocol.TProtocol iprot) {
            iprot.IncrementRecursionDepth();
            try {
                Thrift.Protocol.TField field;
                iprot.ReadStructBegin();
                while (true) {
                    field = iprot.ReadFieldBegin();
                    if ((field.Type == Thrift.Protocol.TType.Stop)) {
                        break;
                    }
                    switch (field.ID) {
                        case 0:
                            if ((field.Type == Thrift.Protocol.TType.Struct)) {
                                this.Success = new TGLBReturnStruct();
                                this.Success.Read(iprot);
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 1:
                            if ((field.Type == Thrift.Protocol.TType.Struct)) {
                                this.Error = new EvoException();
                                this.Error.Read(iprot);
                            }
                            else {
                                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        default:
                            Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
                            break;
                    }
                    iprot.ReadFieldEnd();
                }
                iprot.ReadStructEnd();
            }
            finally {
                // Runs on both normal and exceptional exit, so a failed nested Read still restores
                // the depth counter.
                iprot.DecrementRecursionDepth();
            }
        }
    }
}
