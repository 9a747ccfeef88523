-- The schedule database (data/schedule.mdb), made by the start command where there is none.
-- Dates are "yyyy-MM-dd HH:mm:ss" text in datetime columns; booleans are 1 and 0 in bit columns.
create table task_table(task_id integer primary key autoincrement, task_name text, task_cat text, task_primary text, task_start_day datetime, task_end_day datetime, task_comment text, task_is_active bit);
create table task_history_table(task_id integer primary key autoincrement, task_name text, task_made_day datetime);
create table comment_history_table(comment_id integer primary key autoincrement, comment_value text, comment_made_day datetime);
create table cat_table(cat_id integer primary key autoincrement, cat_name text, cat_made_day datetime);
create table primary_table(primary_id integer primary key autoincrement, primary_value integer, primary_name text, primary_color text);
create table option_table(id integer primary key, end_size_height integer, end_size_width integer, end_position_x integer, end_position_y integer, col_active_0 integer, col_active_1 integer, col_active_2 integer, col_active_3 integer, col_active_4 integer, col_active_5 integer, db_version integer, is_password bit, is_version_check bit, password_text text);
insert into option_table values(1, 483, 851, 0, 0, 0, 1, 2, 3, 4, 5, 2, 0, 1, '');
insert into primary_table(primary_name, primary_value, primary_color) values('標準', 0, '-16777216'), ('重要', 1, '-16777216'), ('最重要', 2, '-16777216');
insert into cat_table(cat_name, cat_made_day) values('未分類', datetime('now', 'localtime'));
