-- Database db1: run in db1 on SQL Server. stubs/SqlServer builds its SQLite file from this script.
create table fusers (
    fuser nvarchar(50) primary key,
    tid int,
    can_add bit,
    can_edit bit,
    can_del bit,
    can_close bit,
    can_move bit,
    can_useapp bit
);
create table forums (
    tid int identity(1,1) primary key,
    title nvarchar(200),
    subject nvarchar(4000),
    typer nvarchar(50)
);
-- tid=1 marks the admin, who alone opens per_admin and whose rights per_admin will not change.
insert into fusers values ('admin', 1, 1, 1, 1, 1, 1, 1);
insert into fusers values ('ali', 0, 1, 0, 1, 0, 1, 1);
insert into fusers values ('sara', 0, 0, 1, 0, 1, 0, 1);
insert into fusers values ('omar', 0, 1, 1, 1, 1, 1, 0);
insert into forums (title, subject, typer) values ('Welcome', 'The first topic of the forum.', 'admin');
