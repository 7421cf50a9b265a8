/*
 * Builds the client's answer to a CRAM-MD5 challenge. ComputeResponse decodes the Base64 challenge
 * and computes an HMAC-MD5 over it with the nested HmacMd5 class, keyed by the ASCII password. It
 * returns Base64 of the user ID, a space and the digest as lowercase hex.
 */
namespace Mail.Smtp
{
	using System;
	using System.Security.Cryptography;
	using System.Text;

	internal class CramMd5Response
	{
		private string nonce;
		private string userId;
		private string password;

		public CramMd5Response(string b64nonce , string UserId , string Password)
		{
			nonce = b64nonce;
			userId = UserId;
			password = Password;
		}

		public string ComputeResponse()
		{
			byte[] nonceBin = Convert.FromBase64String(nonce);
			HmacMd5 hmac = new HmacMd5(Encoding.ASCII.GetBytes(password));
			byte[] binaryDigest = hmac.ComputeHash(nonceBin);

			// BitConverter produces text like "AB-CD-..."; lowercasing it and removing the dashes
			// leaves 32 hex characters for the 16-byte digest.
			string sb = userId + " " + BitConverter.ToString(binaryDigest).ToLower().Replace("-" , "");
			return(System.Convert.ToBase64String(Encoding.ASCII.GetBytes(sb)));
		}

		/// <summary>
		/// HMAC on a 64-byte block in the RFC 2104 form. Keys longer than 64 bytes are first
		/// MD5-hashed, and the zero-padded key is XORed into the 0x36 and 0x5c pads. The result is
		/// MD5(outer pad + MD5(inner pad + data)).
		/// </summary>
		private class HmacMd5 : KeyedHashAlgorithm
		{
			private MD5 hash1;
			private MD5 hash2;
			private bool hashing;
			private byte[] innerPad = new byte[64];
			private byte[] outerPad = new byte[64];

			public HmacMd5(byte[] rgbKey)
			{
				base.HashSizeValue = MD5.Create().HashSize;
				hash1 = MD5.Create();
				hash2 = MD5.Create();

				if(rgbKey.Length > 64)
				{
					this.KeyValue = hash1.ComputeHash(rgbKey);
				}
				else
				{
					this.KeyValue = (byte[])rgbKey.Clone();
				}

				for(int i=0; i < 64 ; i++)
				{
					innerPad[i] = 0x36;
					outerPad[i] = 0x5c;
				}

				for(int i=0 ; i < this.KeyValue.Length; i++)
				{
					innerPad[i] ^= KeyValue[i];
					outerPad[i] ^= KeyValue[i];
				}
			}

			public override byte[] Key 
			{ 
				get
				{ 
					return (byte[])KeyValue.Clone(); 
				}

				set
				{
					if(hashing)
					{
						throw new Exception("Cannot change key during hash operation");	
					}

					// Setting the key rebuilds both pads the same way the constructor does.
					if(value.Length > 64)
					{
						KeyValue = hash1.ComputeHash(value);	
					}
					else
					{
						KeyValue = (byte[])value.Clone();
					}

					for(int i=0; i < 64 ; i++)
					{
						innerPad[i] = 0x36;
						outerPad[i] = 0x5c;
					}

					for(int i=0 ; i < KeyValue.Length; i++)
					{
						innerPad[i] ^= KeyValue[i];
						outerPad[i] ^= KeyValue[i];
					}
				}
			}

			override public void Initialize()
			{
				hash1.Initialize();
				hash2.Initialize();

				hashing = false;
			}

			protected override void HashCore(byte [] rgb, int ib, int cb)
			{
				// The hashing flag makes sure the inner pad is fed exactly once, before the first
				// data block. HashFinal also feeds it when no data arrived, and then clears the
				// flag for the next computation.
				if(hashing == false)
				{
					hash1.TransformBlock(innerPad , 0 , 64 , innerPad , 0);
					hashing = true;
				}

				hash1.TransformBlock(rgb , ib , cb , rgb , ib);
			}

			protected override byte [] HashFinal()
			{
				if(hashing == false)
				{
					hash1.TransformBlock(innerPad , 0 , 64 , innerPad , 0);
					hashing = true;
				}
                
				hash1.TransformFinalBlock(new byte[0] , 0 , 0);

				hash2.TransformBlock(outerPad , 0 , 64 , outerPad , 0);
				hash2.TransformFinalBlock(hash1.Hash , 0 , hash1.Hash.Length);
	
				hashing = false;
				
				return(hash2.Hash);
			}
		}
	}
}
