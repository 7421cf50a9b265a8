/*
 * Keeps every sent and received message in order and lets callers read them with a cursor instead
 * of removing them. Dequeue returns the entry at the cursor and advances it, MoveFirst rewinds,
 * and Clear empties both. Enqueue sets a new-message flag; the connection loops poll
 * HasNewMessages and call NotifyNewMessage, which clears the flag and raises MessageNew on the
 * polling thread. A ReaderWriterLock guards the list and the cursor.
 */
using System;
using System.Collections;
using System.Threading;

namespace DRADETEC.Net
{
	/// <summary>
	/// ログをとる
	/// </summary>
	public class MessageLog
	{
		/// <summary>新しいメッセージを受け取った時に発生</summary>
		public event EventHandler MessageNew;
		/// <summary>新しいメッセージを受け取った時に発生</summary>
		/// <param name="e"></param>
		protected virtual void OnMessageNew(EventArgs e)
		{
			if(this.MessageNew != null)
				this.MessageNew( this, e );
		}

		/// <summary>カレントポインタ</summary>
		private int _CurrentIndex;
		/// <summary>ログデータ</summary>
		private ArrayList _LogArray;
		/// <summary>検査フラグ</summary>
		private bool _NewArrive;
		/// <summary>ロック</summary>
		private readonly ReaderWriterLock _LockObject;

		internal bool HasNewMessages
		{
			get { return this._NewArrive; }
		}

		/// <summary>
		/// コンストラクタ
		/// </summary>
		internal MessageLog()
		{
			this._LogArray = new ArrayList();
			this._NewArrive = false;
			this._CurrentIndex = 0;
			this._LockObject = new ReaderWriterLock();
		}

		/// <summary>
		/// 最後
		/// </summary>
		/// <returns></returns>
		public bool Eof()
		{
			try
			{
				this._LockObject.AcquireReaderLock( Timeout.Infinite );
				// True when the cursor has reached the end, e.g. Count 3 and cursor 3; Dequeue
				// would then return null.
				return ( this._LogArray.Count <= this._CurrentIndex );
			}
			finally
			{
				this._LockObject.ReleaseReaderLock();
			}
		}

		/// <summary>
		/// 先頭へ
		/// </summary>
		public void MoveFirst()
		{
			try
			{
				this._LockObject.AcquireWriterLock( Timeout.Infinite );
				this._CurrentIndex = 0;
			}
			finally
			{
				this._LockObject.ReleaseWriterLock();
			}
		}

		/// <summary>
		/// ログを追加する
		/// </summary>
		/// <param name="e"></param>
		internal void Enqueue( MessageArgs e )
		{
			try
			{
				this._LockObject.AcquireWriterLock( Timeout.Infinite );
				this._LogArray.Add( e );
				this._NewArrive = true;
			}
			finally
			{
				this._LockObject.ReleaseWriterLock();
			}
		}

		/// <summary>
		/// ログを取り出す
		/// </summary>
		/// <returns></returns>
		public MessageArgs Dequeue()
		{
			try
			{
				// A writer lock is taken even though this reads, because the cursor moves.
				this._LockObject.AcquireWriterLock( Timeout.Infinite );
				if(this._LogArray.Count <= this._CurrentIndex)
				{
					//もう取り出すものが無い
					return null;
				}
				else
				{
					MessageArgs Result =
						(MessageArgs)this._LogArray[this._CurrentIndex];
					this._CurrentIndex ++;
					return Result;
				}
			}
			finally
			{
				this._LockObject.ReleaseWriterLock();
			}
		}

		/// <summary>
		/// ログを全部削除
		/// </summary>
		public void Clear()
		{
			try
			{
				this._LockObject.AcquireWriterLock( Timeout.Infinite );
				this._LogArray.Clear();
				this._CurrentIndex = 0;
			}
			finally
			{
				this._LockObject.ReleaseWriterLock();
			}
		}

		internal void NotifyNewMessage()
		{
			// The flag is cleared before the event, so a message logged while handlers run sets it
			// again and is announced on the next poll.
			this._NewArrive = false;
			OnMessageNew(EventArgs.Empty);
		}
	}
}
