/*
 * Lock-protected queue of pending POP commands. Every member locks the synchronized list. Enqueue
 * keeps priority commands ahead of ordinary ones, each group in arrival order, and Dequeue hands
 * out the head.
 */
using System;
using System.Collections;

namespace Mail.Pop.Command
{
	/// <summary>
	/// 実行待ちのコマンドを保持するキュー
	/// </summary>
	internal class PopCommandQueue
	{
		private ArrayList mCommands;

		/// <summary>
		/// キュー内のコマンド数を取得します。
		/// </summary>
		public int Count
		{
			get
			{
				lock( this.mCommands )
				{
					return this.mCommands.Count;
				}
			}
		}

		/// <summary>
		/// PopCommandQueue クラスの新しいインスタンスを初期化します。
		/// </summary>
		public PopCommandQueue()
		{
			this.mCommands = ArrayList.Synchronized( new ArrayList() );
		}

		/// <summary>
		/// IsPriorityとIsDiscardableが両方立っているコマンドを取り除きます。
		/// </summary>
		public void RemoveCompleted()
		{
			lock( this.mCommands )
			{
				// Walks backwards so that RemoveAt does not shift entries not yet checked. Removal
				// depends only on the two flags, not on Completed.
				for( int i=this.mCommands.Count-1; 0<=i; i-- )
				{
					PopCommand command = (PopCommand)this.mCommands[i];
					if( command.IsPriority && command.IsDiscardable )
					{
						this.mCommands.RemoveAt( i );
					}
				}
			}
		}

		/// <summary>
		/// コマンドをキューに追加します。優先コマンドは優先でないコマンドより前に入ります。
		/// </summary>
		/// <param name="command">追加するコマンド</param>
		public void Enqueue( PopCommand command )
		{
			lock( this.mCommands )
			{
				if( !command.IsPriority )
				{
					this.mCommands.Add( command );
					return;
				}

				// A priority command goes before the first non-priority one and after any earlier
				// priority ones: [P1, N1, N2] plus P2 becomes [P1, P2, N1, N2]. If every queued
				// command is a priority one, it is appended.
				for( int i=0; i<this.mCommands.Count; i++ )
				{
					if( !((PopCommand)this.mCommands[i]).IsPriority )
					{
						this.mCommands.Insert( i, command );
						return;
					}
				}

				this.mCommands.Add( command );
			}
		}

		/// <summary>
		/// 先頭のコマンドを取り出します。
		/// </summary>
		/// <returns>取り出したコマンド</returns>
		public PopCommand Dequeue()
		{
			lock( this.mCommands )
			{
				// An empty queue throws InvalidOperationException rather than returning null.
				if( this.mCommands.Count == 0 )
				{
					throw new InvalidOperationException();
				}

				PopCommand command = (PopCommand)this.mCommands[0];
				this.mCommands.RemoveAt( 0 );
				return command;
			}
		}
	}
}
