namespace Intel.Healthcare
{
    /// <summary>
    /// A barcode read by the scanner.
    /// </summary>
    public class Barcode
    {
        private readonly string value;

        internal Barcode(string value)
        {
            this.value = value;
        }

        public string Value
        {
            get { return value; }
        }

        public override string ToString()
        {
            return value;
        }
    }

    /// <summary>
    /// A typed collection containing 0 or more Barcode objects.
    /// </summary>
    public class Barcodes : GenericCollection<Barcode>
    {
        internal int Add(Barcode value)
        {
            return this.InnerList.Add(value);
        }
    }

    /// <summary>
    /// An RFID tag read by the reader; ToString gives its id.
    /// </summary>
    public class RfidTag
    {
        private readonly string id;

        internal RfidTag(string id)
        {
            this.id = id;
        }

        public override string ToString()
        {
            return id;
        }
    }

    /// <summary>
    /// A typed collection containing 0 or more RfidTag objects.
    /// </summary>
    public class RfidTags : GenericCollection<RfidTag>
    {
        internal int Add(RfidTag value)
        {
            return this.InnerList.Add(value);
        }
    }
}
