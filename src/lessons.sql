CREATE TABLE lessons (
    lesson_type TEXT NOT NULL,
    lesson_id INTEGER NOT NULL,
    lesson_data TEXT,
    lesson_time INTEGER,
    PRIMARY KEY (lesson_type, lesson_id)
);
INSERT INTO lessons VALUES ('english', 1, 'The quick brown fox jumps over the lazy dog near the river bank every morning.', 5);
INSERT INTO lessons VALUES ('gail', 1, 'कमल का नाम सरल है जब तक हम काम करते रहते हैं', 5);
